#!/usr/bin/env bash
# Builds the stand-ins in stubs/ and both programs with their tests.
set -eu
top=$(cd "$(dirname "$0")" && pwd)
make -s -C "$top/stubs/native"
dotnet build "$top/VoiceCommands.slnx" -nologo -v q
