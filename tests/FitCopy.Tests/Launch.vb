Imports System.Reflection
Imports System.Text

''' <summary>
''' Starts the built FitCopy.exe the way README does (the fitcopy script: Mono, MONO_IOMAP, the Shift_JIS
''' locale, Xvfb) on folders under the temp folder, and reads what a run leaves behind.
''' </summary>
Friend Module Launch
    Friend ReadOnly RepoRoot As String = FindRepoRoot()
    Friend ReadOnly ExeFolder As String = Path.Combine(RepoRoot, "src", "bin", "Debug", "net48")

    Private Function FindRepoRoot() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(folder, "fitcopy"))
            folder = Path.GetDirectoryName(folder.TrimEnd("/"c))
        End While
        Return folder
    End Function

    ''' <summary>A fresh folder under the temp folder.</summary>
    Friend Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "fitcopy-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A file with the given text, its folder created.</summary>
    Friend Function Put(file As String, text As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>The form the program takes a Linux path in here: "/tmp/x" is written "\tmp\x".</summary>
    Friend Function Win(linuxPath As String) As String
        Return linuxPath.Replace("/", "\")
    End Function

    ''' <summary>
    ''' Runs FitCopy with the arguments and returns what it wrote on standard error. With stopWhen, the
    ''' program is stopped once that holds (a settings-set launch of more than one name, or without /RUN,
    ''' does not end by itself); otherwise it must exit by itself with code 0. With dataHome, its saved
    ''' settings (user.config) are kept there.
    ''' </summary>
    Friend Function Run(args As String(), Optional stopWhen As Func(Of Boolean) = Nothing, Optional dataHome As String = Nothing) As String
        Dim quoted = String.Join(" ", args.Select(Function(a) "'" & a & "'"))
        Dim info As New ProcessStartInfo("bash", "'" & Path.Combine(RepoRoot, "fitcopy") & "' " & quoted) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        If dataHome IsNot Nothing Then info.EnvironmentVariables("XDG_DATA_HOME") = dataHome
        Dim errors As New StringBuilder
        Using p = Process.Start(info)
            AddHandler p.ErrorDataReceived, Sub(sender, e)
                                                SyncLock errors
                                                    errors.AppendLine(e.Data)
                                                End SyncLock
                                            End Sub
            p.BeginErrorReadLine()
            Dim limit = DateTime.Now.AddSeconds(60)
            Do Until p.HasExited OrElse DateTime.Now > limit
                If stopWhen IsNot Nothing AndAlso stopWhen() Then
                    Threading.Thread.Sleep(500)
                    p.Kill()
                    ' Under xvfb-run, Mono is a child of the script: stop it too.
                    Process.Start("pkill", "-f '" & Path.Combine(ExeFolder, "FitCopy.exe") & "'").WaitForExit()
                    Exit Do
                End If
                Threading.Thread.Sleep(100)
            Loop
            Assert.True(p.HasExited OrElse stopWhen IsNot Nothing, "FitCopy did not exit")
            p.WaitForExit()
            If stopWhen Is Nothing Then Assert.Equal(0, p.ExitCode)
        End Using
        SyncLock errors
            Return errors.ToString()
        End SyncLock
    End Function

    ''' <summary>Stops a run once the log of that source and destination is written.</summary>
    Friend Function LogWritten(src As String, dst As String) As Func(Of Boolean)
        Return Function() IO.File.Exists(LogPath(src, dst))
    End Function

    ''' <summary>The arguments of a command line, as a shell splits them ("…" kept together).</summary>
    Friend Function SplitArgs(commandLine As String) As String()
        Return RegularExpressions.Regex.Matches(commandLine, """[^""]*""|\S+").Cast(Of RegularExpressions.Match)().
            Select(Function(m) m.Value.Trim(""""c)).ToArray()
    End Function

    ''' <summary>
    ''' Where the program writes the log of a source and destination (Form1.GetLogPath): by default, the
    ''' built program's log folder; run in this process, its log folder is Logフォルダ().
    ''' </summary>
    Friend Function LogPath(src As String, dst As String, Optional logFolder As String = Nothing) As String
        Return Path.Combine(If(logFolder, Path.Combine(ExeFolder, "log")), 禁止文字を全角化(src & "➡" & dst) & ".txt")
    End Function

    ''' <summary>The log of the last run of a source and destination, written in code page 932.</summary>
    Friend Function LogOf(src As String, dst As String) As String
        Return IO.File.ReadAllText(LogPath(src, dst), Encoding.GetEncoding(932))
    End Function

    ''' <summary>Calls a private member of one of the program's modules, such as Module_Copy.GetSize.</summary>
    Friend Function CallPrivate(moduleName As String, name As String, ParamArray args() As Object) As Object
        Dim t = GetType(C_設定2).Assembly.GetType("FitCopy." & moduleName)
        Return t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, args)
    End Function

    ''' <summary>Waits, pumping messages, until a run in this process has ended.</summary>
    Friend Sub WaitForTheRun()
        Do While 実行中
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Closes the message boxes that the code shows (Process.Start fails here) while it waits.</summary>
    Friend Function CloseMessageBoxes() As Timer
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f Is Form_MsgBox OrElse f.GetType().Name = "MessageBoxForm").ToList()
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    ''' <summary>What a command prints.</summary>
    Friend Function Output(command As String, arguments As String) As String
        Using p = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function
End Module
