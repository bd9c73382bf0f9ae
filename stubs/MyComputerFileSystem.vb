' Stand-in for the members of My.Computer.FileSystem that FitCopy calls, compiled in only where the OS
' is not Windows. Mono's Visual Basic runtime throws DirectoryNotFoundException for every path from
' CopyFile(…, UIOption, UICancelOption) and DeleteFile(…, UIOption, RecycleOption); these hand on to the
' runtime members that work there. There is no Windows recycle bin: SendToRecycleBin moves the file into
' the desktop's trash folder ($XDG_DATA_HOME/Trash/files, or ~/.local/share/Trash/files).
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New MyFileSystem
    End Class

    Friend Class MyFileSystem

        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, showUI As UIOption, onUserCancel As UICancelOption)
            FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub CopyDirectory(sourceDirectoryName As String, destinationDirectoryName As String, showUI As UIOption, onUserCancel As UICancelOption)
            FileIO.FileSystem.CopyDirectory(sourceDirectoryName, destinationDirectoryName, showUI, onUserCancel)
        End Sub

        Public Sub DeleteFile(file As String, showUI As UIOption, recycle As RecycleOption)
            If recycle = RecycleOption.DeletePermanently Then
                FileIO.FileSystem.DeleteFile(file)
                Return
            End If
            Dim dataHome = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
            If String.IsNullOrEmpty(dataHome) Then
                dataHome = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "share")
            End If
            Dim trash = IO.Path.Combine(dataHome, "Trash", "files")
            IO.Directory.CreateDirectory(trash)
            Dim target = IO.Path.Combine(trash, IO.Path.GetFileName(file))
            Dim n = 1
            While IO.File.Exists(target) OrElse IO.Directory.Exists(target)
                n += 1
                target = IO.Path.Combine(trash, IO.Path.GetFileNameWithoutExtension(file) & "." & n & IO.Path.GetExtension(file))
            End While
            IO.File.Move(file, target)
        End Sub
    End Class
End Namespace
