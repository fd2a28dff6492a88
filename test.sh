#!/usr/bin/env bash
# Builds everything (the stand-ins too) and runs all tests under Xvfb and Mono. The tests run with
# a HOME of their own, so the install record, registry keys and settings they make stay out of
# the user's profile.
set -eu
top=$(cd "$(dirname "$0")" && pwd)
"$top/build.sh"
export MONO_IOMAP=all LD_LIBRARY_PATH=$top/stubs/native${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}
export DOTNET_CLI_HOME=${DOTNET_CLI_HOME:-$HOME} NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
home=$(mktemp -d); trap 'rm -rf "$home"' EXIT
HOME=$home xvfb-run -a -s "-screen 0 1024x768x24" dotnet test "$top/VoiceCommands.slnx" --no-build
