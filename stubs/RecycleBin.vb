' STAND-IN for one member of Mono's Visual Basic run-time library, compiled into the program (see
' src/PCARC.vbproj): My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption.SendToRecycleBin)
' throws DirectoryNotFoundException under Mono for a file that exists. My.Computer.FileSystem here
' sends such a file to the user's trash (the freedesktop trash folder under the home directory)
' and hands every other call that the program makes to the run-time library's own FileSystem.

Namespace My

    Partial Friend Class MyComputer

        Private recycleBinFileSystem As RecycleBinFileSystem

        Public Shadows ReadOnly Property FileSystem As RecycleBinFileSystem
            Get
                If recycleBinFileSystem Is Nothing Then recycleBinFileSystem = New RecycleBinFileSystem(MyBase.FileSystem)
                Return recycleBinFileSystem
            End Get
        End Property

    End Class

    Friend Class RecycleBinFileSystem
        Private ReadOnly proxy As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(ByVal proxy As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.proxy = proxy
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            If recycle <> FileIO.RecycleOption.SendToRecycleBin Then
                proxy.DeleteFile(file, showUI, recycle)
                Exit Sub
            End If
            Dim source As New IO.FileInfo(file.Replace("\"c, IO.Path.DirectorySeparatorChar))
            Dim trash As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local", "share", "Trash")
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "files"))
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "info"))
            Dim name As String = source.Name
            Dim n As Integer = 1
            While IO.File.Exists(IO.Path.Combine(trash, "files", name)) OrElse IO.File.Exists(IO.Path.Combine(trash, "info", name & ".trashinfo"))
                n += 1
                name = IO.Path.GetFileNameWithoutExtension(source.Name) & "." & n & source.Extension
            End While
            IO.File.WriteAllText(IO.Path.Combine(trash, "info", name & ".trashinfo"), "[Trash Info]" & vbLf & "Path=" & Uri.EscapeUriString(source.FullName) & vbLf & "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            source.MoveTo(IO.Path.Combine(trash, "files", name))
        End Sub

        Public Function FileExists(ByVal file As String) As Boolean
            Return proxy.FileExists(file)
        End Function

        Public Function DirectoryExists(ByVal directory As String) As Boolean
            Return proxy.DirectoryExists(directory)
        End Function

        Public Sub CreateDirectory(ByVal directory As String)
            proxy.CreateDirectory(directory)
        End Sub

        Public Function GetFileInfo(ByVal file As String) As IO.FileInfo
            Return proxy.GetFileInfo(file)
        End Function

        Public ReadOnly Property SpecialDirectories As Microsoft.VisualBasic.MyServices.SpecialDirectoriesProxy
            Get
                Return proxy.SpecialDirectories
            End Get
        End Property
    End Class

End Namespace
