' Stand-in for My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption), compiled into
' the program: Mono's Visual Basic runtime fails in that member (it deletes through
' DeleteDirectory and throws). DeleteFile is done through System.IO; FileExists is handed on to
' the runtime's own FileSystem.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As FileSystemStandIn
            Get
                Return New FileSystemStandIn(MyBase.FileSystem)
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Private ReadOnly runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy

        Public Sub New(ByVal runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.runtime = runtime
        End Sub

        Public Function FileExists(ByVal file As String) As Boolean
            Return runtime.FileExists(file)
        End Function

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            IO.File.Delete(file)
        End Sub
    End Class
End Namespace
