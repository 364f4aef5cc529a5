Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program folder, a sandbox standing in for the user's folders, and ways
''' to drive windows as a user and their timers would.
''' </summary>
Friend Module Ui
    ReadOnly Property Folder As String = Application.StartupPath
    ReadOnly Property Sandbox As String = MakeSandbox()
    ReadOnly Property StandInLog As String = Path.Combine(Sandbox, "standin.log")

    'The user's data, settings and system drive lie in the sandbox; test.runsettings gives the
    'tests a temp folder of their own there, which the optimizer's clean empties
    Private Function MakeSandbox() As String
        Dim root As String = Path.GetDirectoryName(Path.GetDirectoryName(Path.GetTempPath()))
        If Path.GetFileName(root) <> "sysoptimizer-tests" Then Throw New InvalidOperationException("Run the tests with test.runsettings: the temp folder is " & Path.GetTempPath())
        For Each name As String In {"XDG_DATA_HOME", "XDG_CONFIG_HOME", "SystemDrive"}
            Environment.SetEnvironmentVariable(name, Path.Combine(root, name))
        Next
        Environment.SetEnvironmentVariable("STANDIN_LOG", Path.Combine(root, "standin.log"))
        'As README's start command: programs started by path with a backslash find their assemblies
        Environment.SetEnvironmentVariable("MONO_PATH", Application.StartupPath)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Application.StartupPath, "..", "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return root
    End Function

    ''' <summary>Each test starts with empty user folders, and no program an earlier one left running.</summary>
    Sub FreshSandbox()
        EndProgram(Sandbox)
        For Each name As String In Directory.GetFiles(Sandbox).Concat(Directory.GetFiles(Path.GetTempPath(), "*", SearchOption.AllDirectories))
            File.Delete(name)
        Next
        For Each name As String In {"XDG_DATA_HOME", "XDG_CONFIG_HOME", "SystemDrive", "alone"}
            If Directory.Exists(Path.Combine(Sandbox, name)) Then Directory.Delete(Path.Combine(Sandbox, name), True)
            Directory.CreateDirectory(Path.Combine(Sandbox, name))
        Next
    End Sub

    Function LocalData(ParamArray parts() As String) As String
        Return MakeFile(Path.Combine(Sandbox, "XDG_DATA_HOME", Path.Combine(parts)))
    End Function

    Function RoamingData(ParamArray parts() As String) As String
        Return MakeFile(Path.Combine(Sandbox, "XDG_CONFIG_HOME", Path.Combine(parts)))
    End Function

    ''' <summary>Makes a file of 2 KB (or the KB given) and its folder.</summary>
    Function MakeFile(ByVal name As String, Optional ByVal kb As Integer = 2) As String
        Directory.CreateDirectory(Path.GetDirectoryName(name))
        File.WriteAllBytes(name, New Byte(kb * 1024 - 1) {})
        Return name
    End Function

    Function Logged() As String
        Return If(File.Exists(StandInLog), File.ReadAllText(StandInLog), "")
    End Function

    ''' <summary>Pumps messages until done() holds or the seconds run out.</summary>
    Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    ''' <summary>Runs action, answering every modal dialog it opens; returns the dialogs' titles.</summary>
    Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim titles As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                           titles.Add(dialog.Text)
                                           dialog.DialogResult = answer
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return titles
    End Function

    ''' <summary>Calls a form's private handler as its timer or control raises it.</summary>
    Sub Raise(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, New Object() {Nothing, Nothing})
    End Sub

    ''' <summary>A native program under the given file name (a copy of sleep), as Windows would name it.</summary>
    Function StartNamed(ByVal fileName As String) As Process
        Dim program As String = Path.Combine(Sandbox, fileName)
        If Not File.Exists(program) Then CopyProgram("/bin/sleep", program)
        Return Process.Start(program, "60")
    End Function

    Sub CopyProgram(ByVal source As String, ByVal target As String)
        File.Copy(source, target, True)
        MakeExecutable(target)
    End Sub

    ''' <summary>A script that records its start in the stand-in log, then runs the command given.</summary>
    Sub MakeRecordingScript(ByVal script As String, ByVal thenRun As String)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo started " & Path.GetFileName(script) & " >> """ & StandInLog & """" & vbLf & thenRun & vbLf)
        MakeExecutable(script)
    End Sub

    Private Sub MakeExecutable(ByVal file As String)
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
    End Sub

    Function Running(ByVal name As String) As Integer
        Return Process.GetProcessesByName(name).Length
    End Function

    ''' <summary>The other processes whose command line names the program (mono runs .exe programs).</summary>
    Private Function ProgramIds(ByVal program As String) As List(Of Integer)
        Dim found As New List(Of Integer)
        For Each pid As String In Directory.GetDirectories("/proc").Select(AddressOf Path.GetFileName).Where(Function(p) p.All(AddressOf Char.IsDigit))
            Try
                If File.ReadAllText("/proc/" & pid & "/cmdline").Contains(program) AndAlso CInt(pid) <> Process.GetCurrentProcess().Id Then found.Add(CInt(pid))
            Catch ex As Exception
            End Try
        Next
        Return found
    End Function

    Function ProgramRunning(ByVal program As String) As Boolean
        Return ProgramIds(program).Any()
    End Function

    Sub EndProgram(ByVal program As String)
        For Each pid As Integer In ProgramIds(program)
            Try
                Process.GetProcessById(pid).Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub
End Module
