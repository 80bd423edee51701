' Lets the user pick a text file and shows it as plain text in the TXT box, with menu items that
' step the font size. apri_file puts Principale into a busy state, then loads the file directly
' or, when player_free is False, calls decrypt_file and reads A.txt from the application folder.
' set_controlli_x_apri undoes the busy state on every path after it starts. Load runs the dialog
' at once, and the form closes itself on Activated when TXT ends up empty.
Imports System
Imports System.IO
Public Class A_txt
    ''' <summary>
    ''' Current font size in points, kept between 5 and 25 by the two font menu handlers; it starts
    ''' at 12.
    ''' </summary>
    Dim dim_char As Integer = 12
    Dim perc_file_crypt As String
    Dim esci As Boolean = False
    Private Sub set_controlli_x_apri()
        Principale.Timer2.Enabled = False
        Principale.ToolStripProgressBar1.Value = 0
        Principale.MenuStrip1.Enabled = True
        MenuStrip1.Enabled = True
        abil_menu()
        Principale.ToolStripStatusLabel5.Visible = False
    End Sub


    Private Sub apri_file()
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Ausilio |*.txt;"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                perc_file_crypt = OpenFileDialog1.FileName
                ' Clearing here means a failed decrypt or a thrown error leaves TXT empty, which
                ' Load turns into esci = True.
                TXT.Clear()
                Principale.Timer2.Enabled = True
                Principale.ToolStripProgressBar1.Value = 0
                Principale.MenuStrip1.Enabled = False
                MenuStrip1.Enabled = False
                disab_menu()
                Principale.ToolStripStatusLabel5.Visible = True

                If player_free = False Then

                    If decrypt_file(perc_file_crypt, "A.", "txt") = False Then
                        set_controlli_x_apri()
                        Exit Sub
                    End If

                    set_controlli_x_apri()
                    TXT.Clear()
                    Text = "Ausilio Testo - " & perc_file_crypt
                    TXT.LoadFile(Application.StartupPath & "\A.txt", RichTextBoxStreamType.PlainText)

                Else

                    set_controlli_x_apri()
                    TXT.Clear()
                    Text = "Ausilio Testo - " & perc_file_crypt
                    TXT.LoadFile(perc_file_crypt, RichTextBoxStreamType.PlainText)


                End If

            End If
        Catch ex As Exception
            set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ApriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuItem.Click
        ' Files can only be opened once Principale.Player has a non-empty URL.
        If Principale.Player.URL = "" Then
            MsgBox("File Principale Non Caricato", vbInformation + vbOKOnly, "info")
        Else

            apri_file()

        End If

    End Sub

    Private Sub CarattereToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CarattereToolStripMenuItem.Click
        ' Refuses at 25, so from 24 one click gives 25 and the next shows the message; each change
        ' replaces the font with a new one of the same face.
        If dim_char >= 25 Then
            MsgBox(" Diminuire la dimensione del carattere", vbInformation + vbOKOnly, "Info")
            Exit Sub
        End If
        dim_char = dim_char + 1
        TXT.Font = New Font("Microsoft Sans Serif", dim_char, FontStyle.Regular)

    End Sub

    Private Sub CarattereToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CarattereToolStripMenuItem1.Click
        If dim_char <= 5 Then
            MsgBox(" Aumentare la dimensione del carattere", vbInformation + vbOKOnly, "Info")
            Exit Sub
        End If
        dim_char = dim_char - 1
        TXT.Font = New Font("Microsoft Sans Serif", dim_char, FontStyle.Regular)
    End Sub

    Private Sub A_txt_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If esci = True Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub A_txt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fine_carico = True
        TXT.Dispose()
    End Sub

    Private Sub A_txt_Load(sender As Object, e As EventArgs) Handles Me.Load
        fine_carico = False
        apri_file()
        If TXT.Text = "" Then
            esci = True
        Else
            esci = False
        End If

    End Sub
End Class
