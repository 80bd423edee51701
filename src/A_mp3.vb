''' <summary>
''' Plays one mp3 chosen by the user in an embedded Windows Media Player control, with an optional
''' repeat loop between a saved start and stop point and a left/right balance setting. Loading goes
''' through apri_file, which locks the player and menus while a file loads, then restores them
''' through set_controlli_x_apri and resets loop and balance state through cambio_ex. The loop is
''' run by Timer1, which reads pos_play, pos_stop and the captions of the two position menu items.
''' The form also shows menu items on Principale while it is open and hides them on close, and it
''' draws its own flat group box border.
''' </summary>
Public Class A_mp3
    Private Sub GroupBox1_Paint(sender As Object, e As PaintEventArgs) Handles GroupBox1.Paint
        DrawFlattedGroupBox(e.Graphics, GroupBox1, Color.Black, 1)
    End Sub
    ''' <summary>
    ''' Paints the whole group box by hand: it clears to the back colour, draws the caption 8 px
    ''' from the left, then draws five border lines with a gap where the caption sits. The top line
    ''' runs at half the font height, so the caption appears to sit on the border.
    ''' </summary>
    Private Sub DrawFlattedGroupBox(ByVal g As Graphics, ByVal sender As GroupBox, ByVal borderColor As Color, ByVal borderSize As Integer)
        g.Clear(sender.BackColor)

        Dim flags As TextFormatFlags = TextFormatFlags.Default

        Dim rect As Rectangle = sender.ClientRectangle
        Dim rectText As Rectangle = rect
        rectText.Width -= 8

        ' The caption is measured against the client width minus 8, and the measured size replaces
        ' the rectangle's size, so the gap in the top border matches the text.
        Dim sz As Size = TextRenderer.MeasureText(g, sender.Text, sender.Font, New Size(rectText.Width, rectText.Height), flags)
        rectText.Width = sz.Width
        rectText.Height = sz.Height
        If (flags And TextFormatFlags.Right) = TextFormatFlags.Right Then
            rectText.X = rect.Right - rectText.Width - 8
        Else
            rectText.X += 8
        End If

        ' A disabled box draws its caption in the system grey text colour instead of its fore
        ' colour.
        Dim foreC As Color = If(sender.Enabled, sender.ForeColor, SystemColors.GrayText)


        TextRenderer.DrawText(g, sender.Text, sender.Font, rectText, foreC, flags)

        ' Inflate widens the gap by 2 px on each side. For example, a 40 px caption at X = 8
        ' becomes X = 6 and width 44. The left top segment then ends at 4 and the right one starts
        ' at 51. The step is skipped when the measured width is zero.
        If rectText.Width > 0 Then
            rectText.Inflate(2, 0)
        End If

        Dim pn As New Pen(borderColor, borderSize)
        ' CInt rounds the half height. A font height of 15 gives 7.5, which rounds to 8.
        Dim y As Integer = CInt(rect.Top + (sender.Font.Height / 2))
        g.DrawLine(pn, rect.Left + (borderSize - 1), y, rect.Left + (borderSize - 1), rect.Height - 1)
        g.DrawLine(pn, rect.Left + (borderSize - 1), rect.Height - borderSize, rect.Width - borderSize, rect.Height - borderSize)
        g.DrawLine(pn, rect.Left + 1, y, rectText.X - 2, y)
        g.DrawLine(pn, rectText.X + rectText.Width + 1, y, rect.Width - borderSize + 1, y)
        g.DrawLine(pn, rect.Width - borderSize, y, rect.Width - borderSize, rect.Height - 1)

        pn.Dispose()
    End Sub
    ''' <summary>
    ''' Loop start and stop times in seconds. A value of 0.0 doubles as unset. Whether a point is
    ''' set is decided by the menu captions compared in Timer1_Tick, not by these numbers.
    ''' </summary>
    Private pos_play As Double = 0.0
    Private pos_stop As Double = 0.0
    Private perc_file_crypt As String
    ''' <summary>
    ''' Set by Load when no file ended up in the player. Activated reads it to close the form.
    ''' </summary>
    Private esci As Boolean = False
    ''' <summary>
    ''' Returns the form to its no-loop state after a load. It sets the balance to 0, clears both
    ''' loop points and their captions, unchecks repeat and stops Timer1. It is not called when the
    ''' dialog is cancelled, so cancelling keeps the current loop settings.
    ''' </summary>
    Private Sub cambio_ex()
        ToolStripComboBox1.Text = 0
        Player.settings.balance = ToolStripComboBox1.Text
        pos_play = 0.0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        pos_stop = 0.0
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
        RipetiBranoToolStripMenuItem.Checked = False
        Timer1.Enabled = False
    End Sub
    Private Sub A_mp3_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The check runs on every activation, but esci is only set in Load. A form opened without
        ' a file therefore closes as soon as it is first shown.
        If esci Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub A_mp3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fine_carico = True
        ' The Principale menu items are shared with the A_avi form, so they stay visible while
        ' that form is still open.
        If Verifica_A_aperti("A_avi") = False Then
            Principale.PlayTotaleToolStripMenuItem.Visible = False
            Principale.PausaTotaleToolStripMenuItem.Visible = False
            Principale.StopTotaleToolStripMenuItem.Visible = False
            Principale.ToolStripMenuItem1.Visible = False
            Principale.ToolStripMenuItem2.Visible = False
        End If
        Player.Dispose()
    End Sub
    ''' <summary>
    ''' The Principale items shown here are the ones FormClosing hides. Timer1 ticks every 500 ms
    ''' once repeat is enabled. That interval is the precision of the loop points.
    ''' </summary>
    Private Sub A_mp3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Principale.PlayTotaleToolStripMenuItem.Visible = True
        Principale.PausaTotaleToolStripMenuItem.Visible = True
        Principale.StopTotaleToolStripMenuItem.Visible = True
        Principale.ToolStripMenuItem1.Visible = True
        Principale.ToolStripMenuItem2.Visible = True
        fine_carico = False
        FileCaricato.Spring = True
        RipetiBranoToolStripMenuItem.CheckOnClick = True
        RipetiBranoToolStripMenuItem.Checked = False
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
        ToolStripComboBox1.Text = 0
        FileCaricato.Text = ""
        Timer1.Enabled = False
        Timer1.Interval = 500

        ' While repeat is checked on Principale, this form's repeat and save-position commands are
        ' disabled.
        If Principale.RipetiBranoToolStripMenuItem.Checked Then
            RipetiBranoToolStripMenuItem.Enabled = False
            SalvaPosStartToolStripMenuItem.Enabled = False
            SalvaPosStopToolStripMenuItem.Enabled = False
        Else
            RipetiBranoToolStripMenuItem.Enabled = True
            SalvaPosStartToolStripMenuItem.Enabled = True
            SalvaPosStopToolStripMenuItem.Enabled = True
        End If

        ' esci depends on what apri_file left in Player.URL. If the dialog is cancelled or nothing
        ' could be loaded, the URL is empty and the form closes on activation.
        apri_file()
        If Player.URL = "" Then
            esci = True
        Else
            esci = False
        End If


    End Sub

    ''' <summary>
    ''' Clicking the video area toggles between pause and play. In any other state it does nothing.
    ''' </summary>
    Private Sub Player_ClickEvent(sender As Object, e As AxWMPLib._WMPOCXEvents_ClickEvent) Handles Player.ClickEvent
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Player.Ctlcontrols.pause()
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Player.Ctlcontrols.play()
        End If
    End Sub
    ''' <summary>
    ''' Undoes what apri_file does while a file loads. It runs on every path, including a
    ''' cancelled dialog and an error.
    ''' </summary>
    Private Sub set_controlli_x_apri()
        Call abil_menu()
        Principale.Timer2.Enabled = False
        Principale.ToolStripProgressBar1.Value = 0
        Principale.MenuStrip1.Enabled = True
        Principale.ToolStripStatusLabel5.Visible = False
        MenuStrip1.Enabled = True
        Player.Ctlenabled = True
    End Sub
    ''' <summary>
    ''' Shows the dialog and loads the chosen file by one of three routes, each ending with
    ''' set_controlli_x_apri and cambio_ex. Any exception restores the controls and shows its
    ''' message.
    ''' </summary>
    Private Sub apri_file()
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Ausilio |*.mp3;"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                perc_file_crypt = OpenFileDialog1.FileName
                ' The player is stopped, disabled and emptied before loading. If no file can be
                ' loaded afterwards, the URL stays empty, and the other handlers' URL checks rely
                ' on that.
                Player.Ctlcontrols.stop()
                Player.Ctlenabled = False
                Player.URL = Nothing
                MenuStrip1.Enabled = False
                Call disab_menu()
                Principale.ToolStripProgressBar1.Value = 0
                Principale.Timer2.Enabled = True
                Principale.ToolStripStatusLabel5.Visible = True
                Principale.MenuStrip1.Enabled = False
                ' When player_free is False, the file is not played directly. It is passed to
                ' decrypt_file, and on success the fixed file A.mp3 in the startup folder is
                ' played. On failure, click.mp3 from the same folder is used if it exists.
                If player_free = False Then
                    If decrypt_file(perc_file_crypt, "A.", "mp3") = False Then
                        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\click.mp3") Then
                            Player.URL = Application.StartupPath + "\click.mp3"
                            Player.Ctlcontrols.play()
                            ' Play is issued before the position is set, so the track always
                            ' begins at 0.
                            Player.Ctlcontrols.currentPosition = 0
                            perc_file_crypt = ""
                            FileCaricato.Text = "File Def"

                        Else
                            MsgBox("File Def Non Trovato, se il problema persiste reinstallare l'applicativo", MsgBoxStyle.Information, "Info")
                            perc_file_crypt = ""
                            FileCaricato.Text = "NO File Def"

                        End If


                        Call set_controlli_x_apri()
                        Call cambio_ex()
                        Exit Sub
                    Else
                        Player.URL = Application.StartupPath + "\A.mp3"
                        FileCaricato.Text = perc_file_crypt
                        Player.Ctlcontrols.play()
                        Player.Ctlcontrols.currentPosition = 0
                        Call set_controlli_x_apri()
                        Call cambio_ex()
                        Exit Sub
                    End If
                Else
                    ' When player_free is True, the chosen file is played as is.
                    Player.URL = perc_file_crypt
                    FileCaricato.Text = perc_file_crypt
                    Player.Ctlcontrols.play()
                    Player.Ctlcontrols.currentPosition = 0
                    Call set_controlli_x_apri()
                    Call cambio_ex()
                    Exit Sub

                End If

            Else
                ' A cancelled dialog only undoes the load lock. The previous file and loop points
                ' remain.
                Call set_controlli_x_apri()
            End If


        Catch ex As Exception
            Call set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ApriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuItem.Click
        apri_file()
    End Sub

    ''' <summary>
    ''' CheckOnClick has already toggled Checked when this runs, so the timer simply follows the new
    ''' check state. Playback is paused either way.
    ''' </summary>
    Private Sub RipetiBranoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RipetiBranoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            Timer1.Enabled = False
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        If RipetiBranoToolStripMenuItem.Checked = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Enforces the repeat loop every 500 ms. A stopped track is restarted, and the playing state
    ''' is checked against the loop points. A paused track is left alone.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If RipetiBranoToolStripMenuItem.Checked = False Then
            Timer1.Enabled = False
            Exit Sub
        End If

        ' When the track reaches its end it stops, and play restarts it. A later tick then applies
        ' any start point.
        If Player.playState = WMPLib.WMPPlayState.wmppsStopped Then
            Player.Ctlcontrols.play()
            Exit Sub
        End If

        ' Each case is chosen by which captions still read Min and Max, so these exact strings
        ' must match those written elsewhere. For example, with start 10 and stop 25, a tick at
        ' 25.3 jumps back to 10. Because of the tick interval, playback may overshoot the stop
        ' point by up to half a second.
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then

            If PosStartToolStripMenuItem.Text <> "Pos Start = Min" And PosStopToolStripMenuItem.Text = "Pos Stop = Max" And Player.Ctlcontrols.currentPosition < pos_play Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play

            End If

            ' With only a stop point set, the jump goes to pos_play, which is 0.0 here, so the
            ' loop restarts from the beginning.
            If PosStartToolStripMenuItem.Text = "Pos Start = Min" And PosStopToolStripMenuItem.Text <> "Pos Stop = Max" And Player.Ctlcontrols.currentPosition >= pos_stop Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play
            End If

            If PosStartToolStripMenuItem.Text <> "Pos Start = Min" And PosStopToolStripMenuItem.Text <> "Pos Stop = Max" And (Player.Ctlcontrols.currentPosition < pos_play Or Player.Ctlcontrols.currentPosition >= pos_stop) Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the current position as the loop start and switches repeat on. If a stop point exists,
    ''' the start must be at least 3 s before it. For example, a stop at 20 accepts a start of 17 or
    ''' earlier.
    ''' </summary>
    Private Sub SalvaPosStartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaPosStartToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            Timer1.Enabled = False
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        RipetiBranoToolStripMenuItem.Checked = True
        If PosStopToolStripMenuItem.Text = "Pos Stop = Max" Then
            pos_play = Player.Ctlcontrols.currentPosition
            PosStartToolStripMenuItem.Text = "Pos Start = " + pos_play.ToString
            Timer1.Enabled = True
        Else
            ' If the point is rejected, repeat is still checked but Timer1 is left as it was.
            If Player.Ctlcontrols.currentPosition <= (pos_stop - 3) Then
                pos_play = Player.Ctlcontrols.currentPosition
                PosStartToolStripMenuItem.Text = "Pos Start = " + pos_play.ToString
                Timer1.Enabled = True
            Else
                MsgBox("Il punto di Start deve trovarsi almeno 3 sec. prima del punto di Stop", MsgBoxStyle.Information, " Info")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the start command. If a start point exists, the stop must be at least 3 s after it.
    ''' For example, a start at 10 accepts a stop of 13 or later.
    ''' </summary>
    Private Sub SalvaPosStopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaPosStopToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            RipetiBranoToolStripMenuItem.Checked = False
            Timer1.Enabled = False
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        RipetiBranoToolStripMenuItem.Checked = True
        If PosStartToolStripMenuItem.Text = "Pos Start = Min" Then

            pos_stop = Player.Ctlcontrols.currentPosition
            PosStopToolStripMenuItem.Text = "Pos Stop = " + pos_stop.ToString
            Timer1.Enabled = True
        Else
            If Player.Ctlcontrols.currentPosition >= (pos_play + 3) Then
                pos_stop = Player.Ctlcontrols.currentPosition
                PosStopToolStripMenuItem.Text = "Pos Stop = " + pos_stop.ToString
                Timer1.Enabled = True
            Else
                MsgBox("Il punto di Stop deve trovarsi almeno 3 sec. dopo il punto di Start", MsgBoxStyle.Information, " Info")
            End If


        End If

    End Sub

    ''' <summary>
    ''' Clears both loop points but leaves repeat on. If Timer1 is running, it then loops the whole
    ''' track.
    ''' </summary>
    Private Sub ResetAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetAllToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If

        Player.Ctlcontrols.pause()
        pos_play = 0.0
        pos_stop = 0.0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"

    End Sub

    Private Sub ResetPosStartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPosStartToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        pos_play = 0.0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"

    End Sub

    Private Sub ResetPosStopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetPosStopToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.Ctlcontrols.pause()
        pos_stop = 0.0
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
    End Sub

    ''' <summary>
    ''' Balance runs from -100 to 100 in the Windows Media Player settings. 100 sends sound fully to
    ''' the right and -100 fully to the left. The combo box text is updated to show the value.
    ''' </summary>
    Private Sub BilanciamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BilanciamentoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = 100
        ToolStripComboBox1.Text = 100
    End Sub

    Private Sub Bilanciamento100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Bilanciamento100ToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = -100
        ToolStripComboBox1.Text = -100
    End Sub

    Private Sub ResetBilanciamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetBilanciamentoToolStripMenuItem.Click
        If Player.URL = "" Then
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        End If
        Player.settings.balance = 0
        ToolStripComboBox1.Text = 0
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Val reads the leading number of the text, so non-numeric input gives a balance of 0.
        Player.settings.balance = CInt(Val(ToolStripComboBox1.Text))

    End Sub
End Class
