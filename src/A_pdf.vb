' Lets the user pick a PDF and shows it in the PDF control, while the Principale form shows a busy
' state. apri_file sets that busy state, then either loads the chosen file directly or, when
' player_free is False, first calls decrypt_file and loads A.pdf from the application folder.
' set_controlli_x_apri restores the controls on every path once the busy state has been set. Load
' opens the dialog at once, and if nothing was loaded it sets esci so that Activated closes the
' form.
Imports System
Imports System.IO
Public Class A_pdf
    ''' <summary>
    ''' Path picked in the dialog; it is shown in the title even when the displayed file is the
    ''' A.pdf copy.
    ''' </summary>
    Dim perc_file_crypt As String
    Dim esci As Boolean = False
    ''' <summary>
    ''' Reverses the busy state set in apri_file: stops Timer2, resets the progress bar, re-enables
    ''' both menus and hides the status label.
    ''' </summary>
    Private Sub set_controlli_x_apri()

        Principale.Timer2.Enabled = False
        Principale.ToolStripProgressBar1.Value = 0
        Principale.MenuStrip1.Enabled = True
        abil_menu()
        MenuStrip1.Enabled = True
        Principale.ToolStripStatusLabel5.Visible = False
    End Sub


    Private Sub apri_file()
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Ausilio |*.pdf;"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                perc_file_crypt = OpenFileDialog1.FileName
                PDF.src = ""
                Principale.Timer2.Enabled = True
                Principale.ToolStripProgressBar1.Value = 0
                Principale.MenuStrip1.Enabled = False
                MenuStrip1.Enabled = False
                disab_menu()
                Principale.ToolStripStatusLabel5.Visible = True

                If player_free = False Then

                    ' On False nothing is loaded, so PDF.src stays empty and a Load call ends with
                    ' esci set to True.
                    If decrypt_file(perc_file_crypt, "A.", "pdf") = False Then
                        set_controlli_x_apri()
                        Exit Sub
                    End If

                    set_controlli_x_apri()
                    PDF.src = ""
                    PDF.src = Application.StartupPath & "\A.pdf"
                    Text = "Ausilio Pdf - " & perc_file_crypt

                Else

                    set_controlli_x_apri()
                    PDF.src = ""
                    PDF.src = perc_file_crypt
                    Text = "Ausilio Pdf - " & perc_file_crypt

                End If

            End If
        Catch ex As Exception
            set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ApriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuItem.Click
        If Principale.Player.URL = "" Then
            MsgBox("File Principale Non Caricato", vbInformation + vbOKOnly, "info")
        Else

            apri_file()

        End If

    End Sub

    Private Sub A_pdf_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If esci = True Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub A_pdf_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fine_carico = True
        PDF.Dispose()
    End Sub

    Private Sub A_pdf_Load(sender As Object, e As EventArgs) Handles Me.Load
        fine_carico = False
        apri_file()
        If PDF.src = "" Then
            esci = True
        Else
            esci = False
        End If

    End Sub
End Class
