''' <summary>
''' Lets the user pick a .jpg and shows it in the JPG picture box. When player_free is False, the
''' file is first passed to decrypt_file, and the image is then loaded from A.jpg in the startup
''' folder. Otherwise the chosen file is shown directly. While the image loads, the Principale menus
''' are locked and its Timer2 progress display runs. Load opens the dialog right away, and if no
''' image was set, the form closes itself on the next Activated.
''' </summary>
Public Class A_jpg
    Dim perc_file_crypt As String
    Dim esci As Boolean = False

    ''' <summary>
    ''' Undoes what apri_file sets before loading. It runs on every way out of the load, including a
    ''' failed decrypt and a caught exception, so the menus are never left disabled.
    ''' </summary>
    Private Sub set_controlli_x_apri()


        Principale.Timer2.Enabled = False
        Principale.ToolStripProgressBar1.Value = 0
        Principale.MenuStrip1.Enabled = True
        Me.MenuStrip1.Enabled = True


        Principale.ToolStripStatusLabel5.Visible = False
        abil_menu()

    End Sub


    Private Sub apri_file()
        'apro file 

        Try


            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Ausilio |*.jpg;"

            'codice 
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                perc_file_crypt = OpenFileDialog1.FileName

                'resetto il percorso 
                Me.JPG.ImageLocation = ""
                Principale.Timer2.Enabled = True
                Principale.ToolStripProgressBar1.Value = 0
                Principale.MenuStrip1.Enabled = False
                Me.MenuStrip1.Enabled = False

                disab_menu()

                Principale.ToolStripStatusLabel5.Visible = True


                If player_free = False Then

                    'effettuo il decrypt del file in percorso crypt decrypt_percorso_file
                    'passo il nome del file da decryptare, il nome da dare al file decryptato e dopo al subroutine devo dare anche l'estensione

                    If decrypt_file(perc_file_crypt, "A.", "jpg") = False Then
                        set_controlli_x_apri()
                        Exit Sub
                    End If

                    set_controlli_x_apri()

                    Me.JPG.ImageLocation = ""
                    ' The decrypted copy always has the same fixed name, whichever file was
                    ' chosen.
                    Me.JPG.ImageLocation = Application.StartupPath + "\A.jpg"
                    Me.Text = "Ausilio Immagine - " & perc_file_crypt

                Else
                    Me.JPG.ImageLocation = ""
                    Me.JPG.ImageLocation = perc_file_crypt
                    Me.Text = "Ausilio Immagine - " & perc_file_crypt

                    set_controlli_x_apri()
                End If


            End If


        Catch ex As Exception
            set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ApriToolStripMenuItem_Click(
                               sender As System.Object,
                               e As System.EventArgs) _
                           Handles ApriToolStripMenuItem.Click
        apri_file()

    End Sub

    Private Sub A_jpg_Activated(
                  sender As Object,
                  e As System.EventArgs) Handles Me.Activated

        If esci Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub A_jpg_FormClosing(
                              sender As Object,
                              e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' fine_carico goes back to False in Load.
        fine_carico = True
        JPG.Dispose()

    End Sub

    Private Sub A_jpg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        fine_carico = False

        apri_file()
        ' The location is empty if the dialog was cancelled, the decrypt failed, or an exception
        ' was caught after the location was cleared. In that case esci makes Activated close the
        ' form.
        If Me.JPG.ImageLocation = "" Then
            esci = True
        Else

            esci = False
        End If

    End Sub
End Class
