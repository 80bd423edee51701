Public Class Guida

    Dim text_princ As String = "" 'testata principale
    Dim text_free As String = " - Player FREE - " 'testata parziale
    ''' <summary>
    ''' Starts at 12 to match the designer font of TXT; the menu items keep it between 5 and 25.
    ''' </summary>
    Dim dim_char As Single = 12 ' Dimensione del carattere

    ''' <summary>
    ''' Shown fires once, when the window first shows, so help.txt is loaded once; if it is missing
    ''' or unreadable, the error is shown and the window closes.
    ''' </summary>
    Private Sub Guida_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            TXT.Clear()

            TXT.LoadFile(System.Windows.Forms.Application.StartupPath + "\help.txt", RichTextBoxStreamType.PlainText)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub CarattereToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarattereToolStripMenuItem.Click
        ' Checked before incrementing, so 24 becomes 25 and nothing goes above.
        If dim_char >= 25 Then MsgBox(" Diminuire la dimensione del carattere", MsgBoxStyle.Information, "Info") : Exit Sub
        dim_char = dim_char + 1

        TXT.Font = New Font("Microsoft Sans Serif", dim_char, FontStyle.Regular)
    End Sub

    Private Sub CarattereToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CarattereToolStripMenuItem1.Click
        If dim_char <= 5 Then MsgBox(" Aumentare la dimensione del carattere", MsgBoxStyle.Information, "Info") : Exit Sub
        dim_char = dim_char - 1

        TXT.Font = New Font("Microsoft Sans Serif", dim_char, FontStyle.Regular)
    End Sub

    Private Sub Guida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
