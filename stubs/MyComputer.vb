' Stand-in for one member of Visual Basic's runtime: My.Computer.FileSystem.DeleteFile(file, showUI,
' recycle), which Delete Selected calls. In Mono's runtime that member calls DeleteDirectory and throws
' DirectoryNotFoundException for an existing file, so no file is deleted. This partial My.MyComputer
' shadows FileSystem with a class that holds only DeleteFile and hands it on to the shared
' Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile, which works under the same runtime.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal recycle As Microsoft.VisualBasic.FileIO.RecycleOption)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub
    End Class
End Namespace
