' Stand-in for one member of the Visual Basic run-time that fails under Mono:
' My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) deletes nothing there and throws
' DirectoryNotFoundException for an existing file. This file is compiled into the program
' (src/CodeRechner.vbproj links it): My.Computer.FileSystem answers with the class below, which
' deletes through the working one-argument DeleteFile and hands the other members the program
' calls on to the run-time's own FileSystem.
Namespace My

    Partial Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        Public Sub DeleteFile(file As String, showUI As FileIO.UIOption, recycle As FileIO.RecycleOption)
            FileIO.FileSystem.DeleteFile(file)
        End Sub

        Public Function OpenTextFileReader(file As String) As IO.StreamReader
            Return FileIO.FileSystem.OpenTextFileReader(file)
        End Function

        Public Sub RenameFile(file As String, newName As String)
            FileIO.FileSystem.RenameFile(file, newName)
        End Sub
    End Class

End Namespace
