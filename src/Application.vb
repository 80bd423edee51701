Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Principale is the main window: the helpers reach it through its default instance.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Principale
        End Sub
    End Class
End Namespace
