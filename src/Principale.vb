''' <summary>
''' Main window of a media player. It opens an avi or mp3 file and either plays it directly or, when
''' player_free is False, passes it through decrypt_file and plays the resulting P file from the
''' startup folder. A half-second Timer1 drives a repeat loop bounded by pos_play and pos_stop.
''' Whether each bound is set is read from the text of the Pos Start and Pos Stop menu items. The
''' secondary forms A_avi and A_mp3 are played, paused, stopped and repositioned together with the
''' main Player. Load checks the registration files first, and closing shuts the other forms and
''' deletes the temporary files.
''' </summary>
Public Class Principale
    ''' <summary>
    ''' Start of the repeat range in seconds of the main Player. It only counts when
    ''' PosStartToolStripMenuItem no longer reads "Pos Start = Min", because Timer1_Tick checks that
    ''' text and not this value.
    ''' </summary>
    Dim pos_play As Double = 0
    ''' <summary>
    ''' End of the repeat range in seconds. Like pos_play, it only counts when
    ''' PosStopToolStripMenuItem no longer reads "Pos Stop = Max".
    ''' </summary>
    Dim pos_stop As Double = 0
    ''' <summary>
    ''' Path picked in the open dialog, shown in FileCaricato. It is cleared when the fallback sound
    ''' is used so that it never names a file that failed to decrypt.
    ''' </summary>
    Dim perc_file_crypt As String = ""

#Region "Disegno Bordo Group_Box"

    ''' <summary>
    ''' Replaces the default group box frame with a flat border, black and 1 pixel wide.
    ''' </summary>
    Private Sub GroupBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox1.Paint
        DrawFlattedGroupBox(e.Graphics, GroupBox1, System.Drawing.Color.Black, 1)
    End Sub
    ''' <summary>
    ''' Draws the whole box by hand: it clears to the back colour, draws the caption, then draws
    ''' five line segments that leave a gap around the caption on the top edge.
    ''' </summary>
    Private Sub DrawFlattedGroupBox(ByVal g As Graphics, ByVal sender As GroupBox,
                                          ByVal borderColor As Color, ByVal borderSize As Integer)
        g.Clear(sender.BackColor)
        Dim flags As TextFormatFlags = TextFormatFlags.Default
        Dim rect As Rectangle = sender.ClientRectangle

        Dim rectText As Rectangle = rect
        ' Keeps 8 pixels aside for the caption's left offset so that text measurement cannot run
        ' past the box.
        rectText.Width -= 8
        Dim textSize As Size = TextRenderer.MeasureText(g, sender.Text, _
        sender.Font, New Size(rectText.Width, rectText.Height), flags)
        ' The rectangle shrinks to the measured text, so later segments can stop exactly at the
        ' caption edges.
        rectText.Width = textSize.Width
        rectText.Height = textSize.Height

        ' flags is Default here, so the caption is placed 8 pixels from the left edge.
        If (flags And TextFormatFlags.Right) = _
        TextFormatFlags.Right Then
            rectText.X = rect.Right - rectText.Width - 8
        Else
            rectText.X += 8
        End If

        Dim foreColor As Color
        If sender.Enabled Then
            foreColor = sender.ForeColor
        Else
            foreColor = SystemColors.GrayText
        End If
        TextRenderer.DrawText(g, sender.Text, sender.Font, _
        rectText, foreColor, flags)

        ' Widens the caption gap by 2 pixels on each side when there is a caption. With an empty
        ' caption the width stays 0 and the two top segments nearly meet.
        If rectText.Width > 0 Then
            rectText.Inflate(2, 0)
        End If
        Dim pen As New Pen(borderColor, borderSize)
        ' The top edge runs through the middle of the caption. With a font height of 15 this gives
        ' 0 + 7.5, and CInt rounds that to 8.
        Dim textMiddle As Integer = _
        CInt(rect.Top + sender.Font.Height / 2)

        ' Left edge, from the caption's middle down to the bottom.
        g.DrawLine(pen, rect.Left + borderSize - 1, _
            textMiddle, _
            rect.Left + borderSize - 1, rect.Height - 1)

        ' Bottom edge, drawn borderSize pixels up from the bottom and in from the right so that
        ' the pen stays inside the client area.
        g.DrawLine(pen, rect.Left + borderSize - 1, _
            rect.Height - borderSize, _
            rect.Width - borderSize, rect.Height - borderSize)

        ' Top edge left of the caption, ending 2 pixels before the widened caption rectangle.
        g.DrawLine(pen, rect.Left + 1, textMiddle, _
            rectText.X - 2, textMiddle)

        ' Top edge right of the caption, from just past its right side to the right border.
        g.DrawLine(pen, rectText.X + rectText.Width + 1, _
            textMiddle, _
            rect.Width - borderSize + 1, textMiddle)

        ' Right edge. The pen is disposed right after because it is created on every paint.
        g.DrawLine(pen, rect.Width - borderSize, _
            textMiddle, _
            rect.Width - borderSize, rect.Height - 1)
        pen.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Clicking the video toggles between playing and paused. Stopped, buffering and other states
    ''' are left as they are.
    ''' </summary>
    Private Sub Player_ClickEvent(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_ClickEvent) Handles Player.ClickEvent
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Player.Ctlcontrols.pause()
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Player.Ctlcontrols.play()
        End If
    End Sub

    ''' <summary>
    ''' Restores the UI after an open attempt ends in any way. It re-enables the menus, stops the
    ''' Timer2 busy bar and hides the label that shows during loading.
    ''' </summary>
    Private Sub set_controlli_x_apri()
        MenuStrip1.Enabled = True
        abil_menu()
        ToolStripProgressBar1.Value = 0
        Timer2.Enabled = False
        ToolStripStatusLabel5.Visible = False
        Player.Ctlenabled = True
    End Sub
    ''' <summary>
    ''' nome_form and tipo are joined into the dialog filter, so "Principale |*." and "avi" give
    ''' "Principale |*.avi". tipo also becomes the extension of the P file. Every finished path
    ''' calls set_controlli_x_apri and, after a file is chosen, cambio_ex. Cancelling only restores
    ''' the controls.
    ''' </summary>
    Private Sub apri_avi_mp3(ByVal nome_form As String, ByVal tipo As String)
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = nome_form & tipo
            If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                perc_file_crypt = OpenFileDialog1.FileName
                ' The current media is stopped and released before decrypting, and the player and
                ' menus are locked so nothing can act on the old file while the new one is
                ' prepared.
                Player.Ctlcontrols.stop()
                Player.Ctlenabled = False
                Player.URL = Nothing
                MenuStrip1.Enabled = False
                disab_menu()
                ToolStripProgressBar1.Value = 0
                ' Timer2 animates the status progress bar as a busy indicator until
                ' set_controlli_x_apri turns it off.
                Timer2.Enabled = True
                ToolStripStatusLabel5.Visible = True

                If player_free = False Then
                    ' When decrypt_file fails, the code plays click.mp3 from the startup folder if
                    ' it exists. If that file is missing too, it shows a message and leaves no
                    ' media loaded.
                    If decrypt_file(perc_file_crypt, "P.", tipo) = False Then
                        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\click.mp3") Then
                            Player.URL = Application.StartupPath & "\click.mp3"
                            Player.Ctlcontrols.play()
                            Player.Ctlcontrols.currentPosition = 0
                            FileCaricato.Text = "File Def"
                            perc_file_crypt = ""
                        Else
                            MsgBox("File Def Non Trovato, se il problema persiste reinstallare l'applicativo", MsgBoxStyle.Information, "Info")
                            perc_file_crypt = ""
                            FileCaricato.Text = "NO File Def"
                        End If
                        set_controlli_x_apri()
                        cambio_ex()
                        Exit Sub
                    Else
                        ' On success the player loads P.<tipo> from the startup folder, not the
                        ' selected file. delete_file removes that file at the next load or on
                        ' closing.
                        Player.URL = Application.StartupPath & "\P." & tipo
                        Player.Ctlcontrols.play()
                        ' Position is set to 0 after play() so playback starts from the beginning
                        ' even if the player kept a position.
                        Player.Ctlcontrols.currentPosition = 0
                        FileCaricato.Text = perc_file_crypt
                        set_controlli_x_apri()
                        cambio_ex()
                        Exit Sub
                    End If
                Else
                    ' When player_free is True the chosen file is played as it is, with no decrypt
                    ' step.
                    Player.URL = perc_file_crypt
                    Player.Ctlcontrols.play()
                    Player.Ctlcontrols.currentPosition = 0
                    FileCaricato.Text = perc_file_crypt
                    set_controlli_x_apri()
                    cambio_ex()
                    Exit Sub
                End If
            Else
                set_controlli_x_apri()
            End If
        Catch ex As Exception
            ' Any exception still unlocks the menus and player before the message is shown, so the
            ' form is never left disabled.
            set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub MiniGuidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiniGuidaToolStripMenuItem.Click
        Guida.ShowDialog()
    End Sub
    ''' <summary>
    ''' Cycles the progress bar from 0 up to its Maximum and back to 0. It shows activity only, not
    ''' real progress.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If ToolStripProgressBar1.Value < ToolStripProgressBar1.Maximum Then
            ToolStripProgressBar1.Value += 1
        Else
            ToolStripProgressBar1.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Closes the form with the highest index in OpenForms, one at a time, until only one form is
    ''' left. When close_app is True it then closes this form as well.
    ''' </summary>
    Private Sub chiudi_form(ByVal close_app As Boolean)
        While My.Application.OpenForms.Count > 1
            Dim indice As Integer = My.Application.OpenForms.Count - 1
            My.Application.OpenForms(indice).Close()
        End While
        If close_app Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets per-file state after a new main file is loaded. It closes any other forms, hides the
    ''' Totale sync items, centres the balance, clears both repeat bounds and their menu texts, and
    ''' turns repeat off.
    ''' </summary>
    Private Sub cambio_ex()
        If My.Application.OpenForms.Count > 1 Then
            chiudi_form(False)
            PlayTotaleToolStripMenuItem.Visible = False
            PausaTotaleToolStripMenuItem.Visible = False
            StopTotaleToolStripMenuItem.Visible = False
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem2.Visible = False
        End If

        ' The Integer 0 is converted to the text "0", which keeps the combo box in step with the
        ' balance set on the next line.
        ToolStripComboBox1.Text = 0
        Player.settings.balance = 0
        pos_play = 0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        pos_stop = 0
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
        RipetiBranoToolStripMenuItem.Checked = False
        Timer1.Enabled = False
        ' When AvvioAuto is checked, the Metronomo form opens automatically with every new main
        ' file.
        If AvvioAutoToolStripMenuItem.Checked = True Then
            Metronomo.Show()
        End If
    End Sub
    ''' <summary>
    ''' Each of these secondary-form items opens its form only when a main file is loaded, which is
    ''' judged by Player.URL being empty or not.
    ''' </summary>
    Private Sub FilmatoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles FilmatoToolStripMenuItem1.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
        Else
            A_avi.Show()
        End If

    End Sub
    Private Sub AudioToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AudioToolStripMenuItem1.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
        Else
            A_mp3.Show()
        End If
    End Sub

    Private Sub PdfToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PdfToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
        Else
            A_pdf.Show()
        End If

    End Sub
    Private Sub TestoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TestoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
        Else
            A_txt.Show()
        End If

    End Sub
    Private Sub ImmagineToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
        Else
            A_jpg.Show()
        End If
    End Sub
    Private Sub InfoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles InfoToolStripMenuItem1.Click
        Info.ShowDialog()
    End Sub
    ''' <summary>
    ''' Removes the temporary P and A files of every type from the startup folder. Any error is
    ''' swallowed, so a locked or missing file never stops loading or closing.
    ''' </summary>
    Private Sub delete_file()
        Try
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\P.avi") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\P.avi", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\P.mp3") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\P.mp3", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If

            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\A.avi") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\A.avi", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\A.mp3") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\A.mp3", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\A.pdf") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\A.pdf", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\A.jpg") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\A.jpg", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\A.txt") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\A.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' reg_close is set when the registration check in Load fails. The form then closes itself the
    ''' first time it is activated, because closing from within Load is not done here.
    ''' </summary>
    Private Sub Principale_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        If reg_close = True Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Sets fine_lavoro before anything else, then closes the secondary forms. The Player is
    ''' disposed before delete_file runs so the P file is no longer the player's media when deletion
    ''' is tried.
    ''' </summary>
    Private Sub Principale_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fine_lavoro = True
        If My.Application.OpenForms.Count > 1 Then
            chiudi_form(False)
            PlayTotaleToolStripMenuItem.Visible = False
            PausaTotaleToolStripMenuItem.Visible = False
            StopTotaleToolStripMenuItem.Visible = False
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem2.Visible = False
        End If
        Player.Dispose()
        delete_file()
    End Sub

    Private Sub Principale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears temporary files left from an earlier run before any new file is opened.
        delete_file()
        ToolStripStatusLabel5.Visible = False
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
        RipetiBranoToolStripMenuItem.CheckOnClick = True
        RipetiBranoToolStripMenuItem.Checked = False
        AvvioAutoToolStripMenuItem.CheckOnClick = True
        AvvioAutoToolStripMenuItem.Checked = False
        ToolStripComboBox1.Text = 0
        Player.URL = ""
        FileCaricato.Spring = True
        Timer1.Enabled = False
        ' Timer1 checks the repeat bounds every 500 ms, so a jump back can happen up to about half
        ' a second past pos_stop.
        Timer1.Interval = 500
        PlayTotaleToolStripMenuItem.Visible = False
        PausaTotaleToolStripMenuItem.Visible = False
        StopTotaleToolStripMenuItem.Visible = False
        ToolStripMenuItem1.Visible = False
        ToolStripMenuItem2.Visible = False
        Try
            ' Three cases follow. If AX_Nllu_def.dll exists, the Reg dialog opens whether
            ' AX_Iniex.dll exists or not. If neither file exists, the menus are disabled and an
            ' error is shown in the title. If only AX_Iniex.dll exists, its contents are turned
            ' into a user name for the title.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Nllu_def.dll") = True And (My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Iniex.dll") = True Or My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Iniex.dll") = False) Then
                Reg.ShowDialog()
            ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Nllu_def.dll") = False And My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Iniex.dll") = False Then
                MenuStrip1.Enabled = False
                utente_iniex = "ERROR LOGIN - Reinstallare il Software"
                Me.Text = soft_player & " " & vers_softw & " - " & utente_iniex
                MsgBox("ERROR LOGIN - Reinstallare il Software", MsgBoxStyle.Critical, "Info")
                Exit Sub
            ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Nllu_def.dll") = False And My.Computer.FileSystem.FileExists(Application.StartupPath & "\AX_Iniex.dll") = True Then
                ' The file is read one byte at a time into an array of exactly its length. An
                ' empty file gives size -1 and an empty array, so both loops are skipped and no
                ' user name is added.
                Using fs As New System.IO.FileStream(Application.StartupPath & "\AX_Iniex.dll", IO.FileMode.Open)
                    Dim size As Long = fs.Length - 1
                    Dim b(size) As Byte
                    Do While fs.Position <= size
                        b(fs.Position) = fs.ReadByte()
                    Loop
                    fs.Close()
                    fs.Dispose()
                    For i As Integer = 0 To CInt(size)
                        ' Each byte is XORed with 9, then the first half of the array is reversed,
                        ' then the whole array is reversed. For bytes 1 2 3 4 the half reversal
                        ' gives 2 1 3 4 and the full reversal gives 4 3 1 2. With 5 bytes,
                        ' CInt(2.5) rounds to 2, so the half reversal covers 2 bytes.
                        b(i) = b(i) Xor 9
                    Next
                    Array.Reverse(b, 0, CInt(b.Length / 2))
                    Array.Reverse(b)
                    For i As Integer = 0 To CInt(size)
                        ' Each byte becomes one character with a code from 0 to 255, and the
                        ' characters are appended to utente_iniex.
                        utente_iniex += ChrW(b(i))
                    Next
                    Me.Text = soft_player & " " & vers_softw & " - Utente " & utente_iniex
                    Exit Sub
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show("Errore Registrazione Utente, se l'errore persiste Contattare il Fornitore del Software - " & ex.Message)
            ' This makes Principale_Activated close the form.
            reg_close = True
        End Try
    End Sub


    Private Sub FilmatoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FilmatoToolStripMenuItem.Click
        apri_avi_mp3("Principale |*.", "avi")
    End Sub
    Private Sub AudioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AudioToolStripMenuItem.Click
        apri_avi_mp3("Principale |*.", "mp3")
    End Sub
    ''' <summary>
    ''' When the main repeat is on, the secondary players are paused and their own repeat, Salva
    ''' Start and Salva Stop items are unchecked and disabled, so only the main Timer1 controls
    ''' looping. When it is off, those items are enabled again. The pause happens in both cases.
    ''' </summary>
    Private Sub menu_in_repeat()
        If RipetiBranoToolStripMenuItem.Checked = True Then
            If Verifica_A_aperti("A_avi") Then
                A_avi.Player.Ctlcontrols.pause()
                A_avi.RipetiBranoToolStripMenuItem.Checked = False
                A_avi.Timer1.Enabled = False
                A_avi.RipetiBranoToolStripMenuItem.Enabled = False
                A_avi.SalvaPosStartToolStripMenuItem.Enabled = False
                A_avi.SalvaPosStopToolStripMenuItem.Enabled = False
            End If
            If Verifica_A_aperti("A_mp3") Then
                A_mp3.Player.Ctlcontrols.pause()
                A_mp3.RipetiBranoToolStripMenuItem.Checked = False
                A_mp3.Timer1.Enabled = False
                A_mp3.RipetiBranoToolStripMenuItem.Enabled = False
                A_mp3.SalvaPosStartToolStripMenuItem.Enabled = False
                A_mp3.SalvaPosStopToolStripMenuItem.Enabled = False
            End If
        Else
            If Verifica_A_aperti("A_avi") Then
                A_avi.Player.Ctlcontrols.pause()
                A_avi.RipetiBranoToolStripMenuItem.Enabled = True
                A_avi.SalvaPosStartToolStripMenuItem.Enabled = True
                A_avi.SalvaPosStopToolStripMenuItem.Enabled = True
            End If
            If Verifica_A_aperti("A_mp3") Then
                A_mp3.Player.Ctlcontrols.pause()
                A_mp3.RipetiBranoToolStripMenuItem.Enabled = True
                A_mp3.SalvaPosStartToolStripMenuItem.Enabled = True
                A_mp3.SalvaPosStopToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' CheckOnClick has already flipped Checked before this runs, so the new state decides whether
    ''' Timer1 runs. With no file loaded the item is forced off again.
    ''' </summary>
    Private Sub RipetiBranoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RipetiBranoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            Timer1.Enabled = False
            menu_in_repeat()
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        menu_in_repeat()
        If RipetiBranoToolStripMenuItem.Checked = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Loop step. A stopped player restarts. While playing, a jump back to pos_play happens when
    ''' the position is outside the set bounds. Example with start 10 and stop 30: at position 31
    ''' every player jumps to 10. With only start set to 10: at position 5 the jump goes to 10. With
    ''' only stop set to 30: at position 30 the jump goes back to pos_play, which is 0.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If RipetiBranoToolStripMenuItem.Checked = False Then
            Timer1.Enabled = False
            menu_in_repeat()
            Exit Sub
        End If
        Dim avi As Boolean = False
        Dim mp3 As Boolean = False
        If Verifica_A_aperti("A_avi") Then
            avi = True
        End If
        If Verifica_A_aperti("A_mp3") Then
            mp3 = True
        End If
        ' A stopped main player restarts from wherever the player left it, and the open secondary
        ' players are started with it.
        If Player.playState = WMPLib.WMPPlayState.wmppsStopped Then
            Player.Ctlcontrols.play()
            If avi Then
                A_avi.Player.Ctlcontrols.play()
            End If
            If mp3 Then
                A_mp3.Player.Ctlcontrols.play()
            End If
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            If PosStartToolStripMenuItem.Text <> "Pos Start = Min" And PosStopToolStripMenuItem.Text = "Pos Stop = Max" And Player.Ctlcontrols.currentPosition < pos_play Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play

                If avi Then
                    A_avi.Player.Ctlcontrols.currentPosition = pos_play
                    A_avi.Player.Ctlcontrols.play()
                End If
                If mp3 Then
                    A_mp3.Player.Ctlcontrols.currentPosition = pos_play
                    A_mp3.Player.Ctlcontrols.play()
                End If
            ElseIf PosStartToolStripMenuItem.Text = "Pos Start = Min" And PosStopToolStripMenuItem.Text <> "Pos Stop = Max" And Player.Ctlcontrols.currentPosition >= pos_stop Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play

                If avi Then
                    A_avi.Player.Ctlcontrols.currentPosition = pos_play
                    A_avi.Player.Ctlcontrols.play()
                End If
                If mp3 Then
                    A_mp3.Player.Ctlcontrols.currentPosition = pos_play
                    A_mp3.Player.Ctlcontrols.play()
                End If
            ElseIf PosStartToolStripMenuItem.Text <> "Pos Start = Min" And PosStopToolStripMenuItem.Text <> "Pos Stop = Max" And (Player.Ctlcontrols.currentPosition < pos_play Or Player.Ctlcontrols.currentPosition >= pos_stop) Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play

                If avi Then
                    A_avi.Player.Ctlcontrols.currentPosition = pos_play
                    A_avi.Player.Ctlcontrols.play()
                End If
                If mp3 Then
                    A_mp3.Player.Ctlcontrols.currentPosition = pos_play
                    A_mp3.Player.Ctlcontrols.play()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the current main position as the repeat start and turns repeat on. If a stop is
    ''' already set, the start must be at least 3 seconds before it. With stop at 20, position 17 is
    ''' accepted and 18 is refused, and both values stay unchanged.
    ''' </summary>
    Private Sub SalvaPosStartToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalvaPosStartToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            menu_in_repeat()
            Timer1.Enabled = False
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        RipetiBranoToolStripMenuItem.Checked = True
        menu_in_repeat()
        If PosStopToolStripMenuItem.Text = "Pos Stop = Max" Then
            pos_play = Player.Ctlcontrols.currentPosition
            PosStartToolStripMenuItem.Text = "Pos Start = " & pos_play.ToString
            Timer1.Enabled = True
        Else
            If Player.Ctlcontrols.currentPosition <= pos_stop - 3 Then
                pos_play = Player.Ctlcontrols.currentPosition
                PosStartToolStripMenuItem.Text = "Pos Start = " & pos_play.ToString
                Timer1.Enabled = True
            Else
                MsgBox("Il punto di Start deve trovarsi almeno 3 sec. prima del punto di Stop", MsgBoxStyle.Information, " Info")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the start check. With start at 10, a stop at 13 or later is accepted and 12.9 is
    ''' refused.
    ''' </summary>
    Private Sub SalvaPosStopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalvaPosStopToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            menu_in_repeat()
            Timer1.Enabled = False
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        RipetiBranoToolStripMenuItem.Checked = True
        menu_in_repeat()
        If PosStartToolStripMenuItem.Text = "Pos Start = Min" Then
            pos_stop = Player.Ctlcontrols.currentPosition
            PosStopToolStripMenuItem.Text = "Pos Stop = " & pos_stop.ToString
            Timer1.Enabled = True
        Else
            If Player.Ctlcontrols.currentPosition >= pos_play + 3 Then
                pos_stop = Player.Ctlcontrols.currentPosition
                PosStopToolStripMenuItem.Text = "Pos Stop = " & pos_stop.ToString
                Timer1.Enabled = True
            Else
                MsgBox("Il punto di Stop deve trovarsi almeno 3 sec. dopo il punto di Start", MsgBoxStyle.Information, " Info")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears both bounds by value and by menu text. The text reset is what Timer1_Tick and the
    ''' Salva checks read, so both must change together.
    ''' </summary>
    Private Sub ResetAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetAllToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        pos_play = 0
        pos_stop = 0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"

    End Sub
    Private Sub ResetPosStartToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetPosStartToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        pos_play = 0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
    End Sub
    Private Sub ResetPosStopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetPosStopToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        pos_stop = 0
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
    End Sub
    ''' <summary>
    ''' balance runs from -100 to 100. This item sets it fully to one side and shows the number in
    ''' the combo box.
    ''' </summary>
    Private Sub BilanciamentoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BilanciamentoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = 100
        ToolStripComboBox1.Text = 100
    End Sub
    Private Sub Bilanciamento100ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Bilanciamento100ToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = -100
        ToolStripComboBox1.Text = -100
    End Sub
    Private Sub ResetBilanciamentoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetBilanciamentoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = 0
        ToolStripComboBox1.Text = 0
    End Sub
    ''' <summary>
    ''' Paused players resume from their current position. Stopped players are reset to 0 first, and
    ''' an already playing player is left alone. Each open secondary player is then started, set to
    ''' the main position, and that position is copied back to the main player. The mp3 form is
    ''' aligned last.
    ''' </summary>
    Private Sub PlayTotaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PlayTotaleToolStripMenuItem.Click
        Dim pausa As Boolean = False
        Dim stop_start As Boolean = False
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Exit Sub
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
            pausa = True
        End If
        If Player.playState = WMPLib.WMPPlayState.wmppsStopped Then
            stop_start = True
        End If

        If pausa = False And stop_start = True Then
            Player.Ctlcontrols.currentPosition = 0
        End If
        Player.Ctlcontrols.play()
        If Verifica_A_aperti("A_avi") Then
            If pausa = False And stop_start = True Then
                A_avi.Player.Ctlcontrols.currentPosition = 0
            End If
            A_avi.Player.Ctlcontrols.play()
            A_avi.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_avi.Player.Ctlcontrols.currentPosition
        End If
        If Verifica_A_aperti("A_mp3") Then
            If pausa = False And stop_start = True Then
                A_mp3.Player.Ctlcontrols.currentPosition = 0
            End If
            A_mp3.Player.Ctlcontrols.play()
            A_mp3.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_mp3.Player.Ctlcontrols.currentPosition
        End If

    End Sub
    ''' <summary>
    ''' Nothing happens when stopped. Otherwise it pauses all players and aligns their positions the
    ''' same way as the play item.
    ''' </summary>
    Private Sub PausaTotaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PausaTotaleToolStripMenuItem.Click
        If Player.playState = WMPLib.WMPPlayState.wmppsStopped Then
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        If Verifica_A_aperti("A_avi") Then
            A_avi.Player.Ctlcontrols.pause()
            A_avi.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_avi.Player.Ctlcontrols.currentPosition
        End If
        If Verifica_A_aperti("A_mp3") Then
            A_mp3.Player.Ctlcontrols.pause()
            A_mp3.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_mp3.Player.Ctlcontrols.currentPosition
        End If

    End Sub
    ''' <summary>
    ''' Stops the main and secondary players, then copies positions between them so they share one
    ''' position after stopping.
    ''' </summary>
    Private Sub StopTotaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StopTotaleToolStripMenuItem.Click
        Player.Ctlcontrols.stop()
        If Verifica_A_aperti("A_avi") Then
            A_avi.Player.Ctlcontrols.stop()
            A_avi.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_avi.Player.Ctlcontrols.currentPosition
        End If
        If Verifica_A_aperti("A_mp3") Then
            A_mp3.Player.Ctlcontrols.stop()
            A_mp3.Player.Ctlcontrols.currentPosition = Player.Ctlcontrols.currentPosition
            Player.Ctlcontrols.currentPosition = A_mp3.Player.Ctlcontrols.currentPosition
        End If
    End Sub

    ''' <summary>
    ''' Opens a fixed web address with the system's default handler.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        System.Diagnostics.Process.Start("http://mediahub.example")
    End Sub
    ''' <summary>
    ''' The label is visible only while a file is being opened, so fine_carico can only be set by
    ''' clicking it during loading.
    ''' </summary>
    Private Sub ToolStripStatusLabel5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel5.Click
        fine_carico = True
    End Sub
    ''' <summary>
    ''' Val reads the leading number of the combo text and gives 0 for text that is not a number.
    ''' The result is applied as the balance.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Player.settings.balance = CInt(Val(ToolStripComboBox1.Text))
    End Sub
    Private Sub MetronomoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MetronomoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Metronomo.Show()
    End Sub
    ''' <summary>
    ''' The hand cursor set on mouse move over the link label is reset to the default when the mouse
    ''' leaves it.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel1.MouseLeave
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub ToolStripStatusLabel1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripStatusLabel1.MouseMove
        Cursor.Current = Cursors.Hand
    End Sub
    ''' <summary>
    ''' CheckOnClick has already checked the item, so with no file loaded it is unchecked again.
    ''' When a file is loaded the state is kept, and cambio_ex reads it on the next file open.
    ''' </summary>
    Private Sub AvvioAutoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AvvioAutoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Principale Non Caricato", MsgBoxStyle.Information, "info")
            AvvioAutoToolStripMenuItem.Checked = False
            Exit Sub
        End If
    End Sub
End Class
