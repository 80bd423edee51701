''' <summary>
''' Makes Label11 act as a hyperlink: clicking it opens the site through the system's default
''' handler, and the cursor shows a hand while over it.
''' </summary>
Public Class Info

    Private Sub Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        System.Diagnostics.Process.Start("http://brarinor.example")   'per un collegamento al sito web
    End Sub

    Private Sub Label11_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.MouseLeave

        Cursor.Current = Cursors.Default

    End Sub


    Private Sub Label11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseMove

        ' MouseMove runs on every move, so the hand cursor is set again each time; MouseLeave puts
        ' back the default.
        Cursor.Current = Cursors.Hand

    End Sub
End Class
