Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts a program of this folder in an application domain of its own, as its own entry
''' assembly, and drives it from there: it finds the program's open forms by type name and reads,
''' sets or calls their members on the form's UI thread. A path is a dotted chain of members,
''' e.g. "lblRec.ForeColor.Name" or "DGV.Rows.Item(3)"; an argument "@path" is that member's value.
''' </summary>
Public Class Probe
    Inherits MarshalByRefObject

    Private programEnded As Boolean
    Private programFailure As String
    Private ReadOnly heardLines As New Concurrent.BlockingCollection(Of String)
    Private ReadOnly spokenText As New IO.StringWriter()

    Public Shared Function Start(exe As String) As Probe
        Dim dir As String = IO.Path.GetDirectoryName(New Uri(GetType(Probe).Assembly.CodeBase).LocalPath)
        Dim domain As AppDomain = AppDomain.CreateDomain(exe, Nothing, New AppDomainSetup With {.ApplicationBase = dir})
        Dim p As Probe = CType(domain.CreateInstanceAndUnwrap(GetType(Probe).Assembly.FullName, GetType(Probe).FullName), Probe)
        p.Launch(IO.Path.Combine(dir, exe))
        Return p
    End Function

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Sub Launch(path As String)
        ' The program's standard input and output are this probe's: Say writes a line to it,
        ' Spoken reads what it wrote.
        Console.SetIn(New LineFeed(heardLines))
        Console.SetOut(IO.TextWriter.Synchronized(spokenText))
        Dim runner As New Thread(Sub()
                                     Try
                                         AppDomain.CurrentDomain.ExecuteAssembly(path)
                                     Catch ex As Exception
                                         programFailure = ex.ToString()
                                     End Try
                                     programEnded = True
                                 End Sub)
        runner.IsBackground = True
        runner.SetApartmentState(ApartmentState.STA)
        runner.Start()
    End Sub

    ''' <summary>True once the program's Main has returned; Failure holds what it threw.</summary>
    Public Function WaitEnded(Optional seconds As Integer = 20) As Boolean
        Return Poll(Function() programEnded, seconds)
    End Function

    ''' <summary>What the program threw, else the forms it has open, for a failing test's message.</summary>
    Public ReadOnly Property Failure As String
        Get
            Return If(programFailure, String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & If(f.Visible, "", " (hidden)"))))
        End Get
    End Property

    ''' <summary>True once a visible form of the type is open.</summary>
    Public Function WaitForm(typeName As String, Optional seconds As Integer = 20) As Boolean
        Return Poll(Function() FindForm(typeName) IsNot Nothing, seconds)
    End Function

    ''' <summary>True once the path's value on the form reads as the text.</summary>
    Public Function WaitValue(typeName As String, path As String, text As String, Optional seconds As Integer = 20) As Boolean
        Return Poll(Function() FindForm(typeName) IsNot Nothing AndAlso Value(typeName, path) = text, seconds)
    End Function

    Public Function Value(typeName As String, path As String) As String
        Return CStr(OnForm(typeName, Function(f) Convert.ToString(Eval(f, path), Globalization.CultureInfo.InvariantCulture)))
    End Function

    Public Sub SetValue(typeName As String, path As String, member As String, newValue As Object)
        OnForm(typeName, Function(f)
                             Dim target As Object = Eval(f, path)
                             Dim p As PropertyInfo = target.GetType().GetProperty(member, All)
                             If p IsNot Nothing Then p.SetValue(target, Arg(f, newValue)) Else target.GetType().GetField(member, All).SetValue(target, Arg(f, newValue))
                             Return Nothing
                         End Function)
    End Sub

    ''' <summary>Calls a method of the object at the path; it may open a modal form, so it is posted.</summary>
    Public Sub [Call](typeName As String, path As String, method As String, ParamArray args As Object())
        Dim f As Form = FindForm(typeName)
        f.BeginInvoke(New Action(Sub()
                                     Dim target As Object = Eval(f, path)
                                     Dim values As Object() = args.Select(Function(a) Arg(f, a)).ToArray()
                                     target.GetType().GetMethods(All).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = values.Length).Invoke(target, values)
                                 End Sub))
    End Sub

    Public Sub Say(line As String)
        heardLines.Add(line)
    End Sub

    Public Function Spoken() As String
        Return spokenText.ToString()
    End Function

    ''' <summary>The value of a path that starts at a shared member of the type.</summary>
    Public Function StaticValue(typeName As String, path As String) As String
        Dim parts As String() = path.Split({"."c}, 2)
        Dim t As Type = Type.GetType(typeName, True)
        Dim p As PropertyInfo = t.GetProperty(parts(0), BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
        Dim root As Object = If(p IsNot Nothing, p.GetValue(Nothing), t.GetField(parts(0), BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing))
        Return Convert.ToString(If(parts.Length > 1, Eval(root, parts(1)), root), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub Click(typeName As String, path As String)
        Me.Call(typeName, path, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub Close(typeName As String)
        Me.Call(typeName, String.Empty, "Close")
    End Sub

    ''' <summary>Closes what the program still shows, then unloads its domain.</summary>
    Public Shared Sub Finish(p As Probe)
        Dim domain As AppDomain = p.ProgramDomain
        p.CloseAll()
        Try
            AppDomain.Unload(domain)
        Catch ex As CannotUnloadAppDomainException
        End Try
    End Sub

    Public ReadOnly Property ProgramDomain As AppDomain
        Get
            Return AppDomain.CurrentDomain
        End Get
    End Property

    ''' <summary>Closes every open form, also those that closing brings up, until Main returns.</summary>
    Public Sub CloseAll()
        Poll(Function()
                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                     f.BeginInvoke(New Action(AddressOf f.Close))
                 Next
                 Return programEnded
             End Function, 10)
    End Sub

    Private Const All As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>The last open form of the type that is visible and whose Load is over (Shown raised).</summary>
    Private Shared Function FindForm(typeName As String) As Form
        Dim shown As FieldInfo = GetType(Form).GetField("shown_raised", All)
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = typeName AndAlso f.Visible AndAlso (shown Is Nothing OrElse CBool(shown.GetValue(f))))
    End Function

    Private Shared Function OnForm(typeName As String, work As Func(Of Form, Object)) As Object
        Dim f As Form = FindForm(typeName)
        If f Is Nothing Then Throw New InvalidOperationException("No open form " & typeName)
        Return f.Invoke(New Func(Of Object)(Function() work(f)))
    End Function

    Private Shared Function Arg(f As Form, a As Object) As Object
        If TypeOf a Is String AndAlso CStr(a).StartsWith("@") Then Return Eval(f, CStr(a).Substring(1))
        Return a
    End Function

    Private Shared Function Eval(target As Object, path As String) As Object
        For Each part As String In path.Split({"."c}, StringSplitOptions.RemoveEmptyEntries)
            If part.EndsWith(")") Then
                Dim index As Integer = CInt(part.Substring(part.IndexOf("("c) + 1).TrimEnd(")"c))
                target = target.GetType().GetProperty("Item", {GetType(Integer)}).GetValue(target, {index})
            Else
                Dim p As PropertyInfo = target.GetType().GetProperty(part, All)
                target = If(p IsNot Nothing, p.GetValue(target), target.GetType().GetField(part, All).GetValue(target))
            End If
        Next
        Return target
    End Function

    Private Class LineFeed
        Inherits IO.TextReader
        Private ReadOnly lines As Concurrent.BlockingCollection(Of String)

        Public Sub New(lines As Concurrent.BlockingCollection(Of String))
            Me.lines = lines
        End Sub

        Public Overrides Function ReadLine() As String
            Return lines.Take()
        End Function
    End Class

    Public Shared Function Poll(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Try
                If condition() Then Return True
            Catch ex As InvalidOperationException
            End Try
            Thread.Sleep(100)
        Loop While Now < until
        Return False
    End Function
End Class
