' Plays an AVI file chosen by the user in an embedded Windows Media Player control, lets the user
' loop a section of it and sets the stereo balance. Load shows the shared transport items on
' Principale and then runs apri_file. apri_file locks the menus, loads the picked file, A.avi from
' the startup folder or a fallback click.mp3, then restores the menus through set_controlli_x_apri
' and resets loop and balance through cambio_ex. The Salva and Reset handlers write pos_play,
' pos_stop and the marker captions, and Timer1 reads them every 500 ms to seek back into the
' range. The captions "Pos Start = Min" and "Pos Stop = Max" also act as the "marker unset" flags,
' so every handler must write them exactly as Timer1_Tick compares them.
Imports WMPLib
Public Class A_avi
    '********************DICHIARAZIONI VARIABILI********************
    Dim pos_play As Double = 0
    ''' <summary>
    ''' pos_play and pos_stop are loop markers in seconds of media time. A value of 0 together with
    ''' the Min/Max caption means the marker is unset, and the tick tests the caption, not the
    ''' number.
    ''' </summary>
    Dim pos_stop As Double = 0
    ''' <summary>
    ''' Path picked in the open dialog. It is cleared when the fallback sound is loaded instead.
    ''' </summary>
    Dim perc_file_crypt As String
    ''' <summary>
    ''' Set by Load when no media URL ended up in the player, so that Activated closes the form once
    ''' it is shown.
    ''' </summary>
    Dim esci As Boolean = False
    ''' <summary>
    ''' Replaces the default GroupBox frame with a one-pixel black border drawn by
    ''' DrawFlattedGroupBox.
    ''' </summary>
    Private Sub GroupBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GroupBox1.Paint
        Dim borderColor As Color = Color.Black
        Dim borderSize As Integer = 1 ' Single line border
        ' Draw GroupBox
        DrawFlattedGroupBox(e.Graphics, GroupBox1, borderColor, borderSize)
    End Sub
    ''' <summary>
    ''' Repaints the whole box: it clears the background, draws the caption 8 px in from the left,
    ''' and draws four border sides whose top edge runs at half the font height and breaks around
    ''' the caption.
    ''' </summary>
    Private Sub DrawFlattedGroupBox(ByVal g As Graphics, ByVal sender As GroupBox, ByVal borderColor As Color, ByVal borderSize As Integer)
        ' Clear Background
        g.Clear(sender.BackColor)
        Dim stringSize As Size
        ' resize  rectangle respect to text 
        Dim FLAG As TextFormatFlags = TextFormatFlags.Default
        Dim stringRectangle As Rectangle = sender.ClientRectangle
        stringRectangle.Width -= 8
        ' Measures the caption against the client width minus 8, so a long caption wraps inside
        ' the box instead of running past the border.
        stringSize = TextRenderer.MeasureText(g, sender.Text, sender.Font, New Size(stringRectangle.Width, stringRectangle.Height), FLAG)
        stringRectangle.Width = stringSize.Width
        stringRectangle.Height = stringSize.Height
        ' With TextFormatFlags.Default the Right bit is not set, so the else branch runs and the
        ' caption starts 8 px from the left edge.
        If (FLAG And TextFormatFlags.Right) = TextFormatFlags.Right Then
            stringRectangle.X = sender.ClientRectangle.Right - stringRectangle.Width - 8
        Else
            stringRectangle.X += 8
        End If
        ' A disabled box draws its caption in the system gray text colour.
        Dim foreColor As Color = (If(sender.Enabled, sender.ForeColor, SystemColors.GrayText))
        TextRenderer.DrawText(g, sender.Text, sender.Font, stringRectangle, foreColor, FLAG)
        ' Widens the caption rectangle by 2 px on each side, which leaves a small gap between the
        ' text and the two top border segments.
        If stringRectangle.Width > 0 Then
            stringRectangle.Inflate(2, 0)
        End If
        Dim borderPen As Pen = New Pen(borderColor, borderSize)
        'draw enty border starting from center of text
        Dim yPos = CInt(sender.ClientRectangle.Top + (sender.Font.Height / 2))
        g.DrawLine(borderPen, sender.ClientRectangle.Left + (borderSize - 1), yPos, sender.ClientRectangle.Left + (borderSize - 1), sender.ClientRectangle.Height - 1)
        g.DrawLine(borderPen, sender.ClientRectangle.Left + (borderSize - 1), sender.ClientRectangle.Height - borderSize, sender.ClientRectangle.Width - borderSize, sender.ClientRectangle.Height - borderSize)
        ' Top border left of the caption, ending 2 px before the widened text rectangle.
        g.DrawLine(borderPen, sender.ClientRectangle.Left + 1, yPos, stringRectangle.X - 2, yPos)
        ' Top border right of the caption, from just past the text to the right edge.
        g.DrawLine(borderPen, stringRectangle.X + stringRectangle.Width + 1, yPos, sender.ClientRectangle.Width - borderSize + 1, yPos)
        g.DrawLine(borderPen, sender.ClientRectangle.Width - borderSize, yPos, sender.ClientRectangle.Width - borderSize, sender.ClientRectangle.Height - 1)
        borderPen.Dispose()

    End Sub
    ''' <summary>
    ''' Returns balance to centre, clears both loop markers and their captions, unticks repeat and
    ''' stops Timer1. apri_file calls it after every successful load, so a new file never inherits
    ''' the previous loop.
    ''' </summary>
    Private Sub cambio_ex()
        ToolStripComboBox1.Text = 0
        ' Sets the balance from the combo text, which is "0" here after the integer-to-string
        ' conversion on the line above.
        Player.settings.balance = (ToolStripComboBox1.Text)
        pos_play = 0
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        pos_stop = 0
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"
        RipetiBranoToolStripMenuItem.Checked = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Load cannot leave the form open without media, so the close happens on the first activation
    ''' when esci is True.
    ''' </summary>
    Private Sub A_avi_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If esci = True Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Marks loading as finished in the shared fine_carico flag. The shared transport items on
    ''' Principale are hidden only when Verifica_A_aperti("A_mp3") returns False, and then the
    ''' player control is disposed.
    ''' </summary>
    Private Sub A_avi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        fine_carico = True
        If Module1.Verifica_A_aperti("A_mp3") = False Then
            Principale.PlayTotaleToolStripMenuItem.Visible = False
            Principale.PausaTotaleToolStripMenuItem.Visible = False
            Principale.StopTotaleToolStripMenuItem.Visible = False
            Principale.ToolStripMenuItem1.Visible = False
            Principale.ToolStripMenuItem2.Visible = False
        End If
        Me.Player.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the shared transport menu items on Principale and resets the local menus and the
    ''' timer. It then opens the file dialog straight away through apri_file.
    ''' </summary>
    Private Sub A_avi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Principale.PlayTotaleToolStripMenuItem.Visible = True
        Principale.PausaTotaleToolStripMenuItem.Visible = True
        Principale.StopTotaleToolStripMenuItem.Visible = True
        Principale.ToolStripMenuItem1.Visible = True
        Principale.ToolStripMenuItem2.Visible = True
        fine_carico = False
        FileCaricato.Spring = True
        Me.FileCaricato.Text = ""
        RipetiBranoToolStripMenuItem.CheckOnClick = True
        RipetiBranoToolStripMenuItem.Checked = False
        PosStartToolStripMenuItem.Text = "Pos Start = Min"
        PosStopToolStripMenuItem.Text = "Pos Stop = Max"

        ToolStripComboBox1.Text = 0
        Timer1.Enabled = False
        Timer1.Interval = 500
        ' While repeat is ticked on Principale, this form's repeat and save-position items are
        ' disabled, so only one repeat setting applies.
        If Principale.RipetiBranoToolStripMenuItem.Checked = True Then
            RipetiBranoToolStripMenuItem.Enabled = False
            SalvaPosStartToolStripMenuItem.Enabled = False
            SalvaPosStopToolStripMenuItem.Enabled = False
        Else
            RipetiBranoToolStripMenuItem.Enabled = True
            SalvaPosStartToolStripMenuItem.Enabled = True
            SalvaPosStopToolStripMenuItem.Enabled = True
        End If
        apri_file()

        ' An empty URL means the dialog was cancelled or nothing could be loaded, so the form is
        ' flagged to close in Activated.
        If Player.URL = "" Then
            esci = True
        Else
            esci = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking the video toggles between playing and paused. In any other state the click does
    ''' nothing.
    ''' </summary>
    Private Sub Player_ClickEvent(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_ClickEvent) Handles Player.ClickEvent
        If Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Player.Ctlcontrols.pause()
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPaused Then
            Player.Ctlcontrols.play()
        End If
    End Sub
    ''' <summary>
    ''' Undoes the locking done by apri_file. It re-enables both menus and the player controls,
    ''' stops Principale.Timer2, zeroes its progress bar and hides its status label. It runs on
    ''' every exit path of apri_file, including cancel and exceptions.
    ''' </summary>
    Private Sub set_controlli_x_apri()
        abil_menu()
        Principale.Timer2.Enabled = False
        Principale.ToolStripProgressBar1.Value = 0
        Principale.MenuStrip1.Enabled = True
        Principale.ToolStripStatusLabel5.Visible = False
        Me.MenuStrip1.Enabled = True
        Player.Ctlenabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick an .avi file and loads it. While loading it stops the player, clears the
    ''' URL and locks both menus, and it shows progress on Principale through Timer2.
    ''' </summary>
    Private Sub apri_file()
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Ausilio |*.avi;"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                perc_file_crypt = OpenFileDialog1.FileName
                Player.Ctlcontrols.stop()
                Player.Ctlenabled = False
                Player.URL = Nothing
                Me.MenuStrip1.Enabled = False
                Call disab_menu()
                Principale.ToolStripProgressBar1.Value = 0
                Principale.Timer2.Enabled = True
                Principale.ToolStripStatusLabel5.Visible = True
                Principale.MenuStrip1.Enabled = False
                ' When player_free is False the picked path goes through decrypt_file, and what
                ' gets played is A.avi from the startup folder. Otherwise the picked file is
                ' played directly.
                If player_free = False Then
                    ' When decrypt_file returns False, click.mp3 from the startup folder is played
                    ' if it exists. If it does not, an information message is shown and the URL
                    ' stays empty.
                    If decrypt_file(perc_file_crypt, "A.", "avi") = False Then
                        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\click.mp3") = True Then
                            Player.URL = Application.StartupPath & "\click.mp3"
                            Player.Ctlcontrols.play()
                            ' The seek to 0 follows play() so that playback starts from the
                            ' beginning.
                            Player.Ctlcontrols.currentPosition = 0
                            perc_file_crypt = ""
                            FileCaricato.Text = "File Def"
                        Else
                            MsgBox("File Def Non Trovato, se il problema persiste reinstallare l'applicativo", MsgBoxStyle.Information, "Info")
                            perc_file_crypt = ""
                            FileCaricato.Text = "NO File Def"
                        End If
                        set_controlli_x_apri()
                        cambio_ex()
                        Exit Sub
                    End If

                    Player.URL = Application.StartupPath() & "\A.avi"
                    FileCaricato.Text = perc_file_crypt
                    Player.Ctlcontrols.play()
                    Player.Ctlcontrols.currentPosition = 0
                    set_controlli_x_apri()
                    cambio_ex()
                    Exit Sub
                Else
                    Player.URL = perc_file_crypt
                    FileCaricato.Text = perc_file_crypt
                    Player.Ctlcontrols.play()
                    Player.Ctlcontrols.currentPosition = 0
                    set_controlli_x_apri()
                    cambio_ex()
                    Exit Sub
                End If
            End If
            ' Reached only when the dialog is cancelled, so the controls are restored without
            ' loading anything.
            set_controlli_x_apri()
        Catch ex As Exception
            ' Any exception during loading still unlocks the UI before the message is shown.
            set_controlli_x_apri()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ApriToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApriToolStripMenuItem.Click
        Call apri_file()
    End Sub

    ''' <summary>
    ''' CheckOnClick is set in Load, so Checked already holds the new state here. Ticking repeat
    ''' pauses playback and starts Timer1, and unticking stops it.
    ''' </summary>
    Private Sub RipetiBranoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RipetiBranoToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Me.RipetiBranoToolStripMenuItem.Checked = False
            Me.Timer1.Enabled = False
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            If Me.RipetiBranoToolStripMenuItem.Checked = True Then
                Me.Timer1.Enabled = True
            Else
                Me.Timer1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs every 500 ms while repeat is on. A stopped track is restarted, and a playing track is
    ''' moved back to pos_play whenever it is outside the active markers. Paused playback is left
    ''' alone.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If RipetiBranoToolStripMenuItem.Checked = False Then
            Me.Timer1.Enabled = False
            Exit Sub
        End If
        If Player.playState = WMPLib.WMPPlayState.wmppsStopped Then
            Player.Ctlcontrols.play()
            Exit Sub
        ElseIf Player.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            ' Only the start marker is set: jump forward to it if the position is before it.
            If (Not PosStartToolStripMenuItem.Text = "Pos Start = Min") And PosStopToolStripMenuItem.Text = "Pos Stop = Max" And Player.Ctlcontrols.currentPosition < pos_play Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play
                Exit Sub
            ElseIf PosStartToolStripMenuItem.Text = "Pos Start = Min" And Not PosStopToolStripMenuItem.Text = "Pos Stop = Max" And Player.Ctlcontrols.currentPosition >= pos_stop Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play
                Exit Sub
            ElseIf Not PosStartToolStripMenuItem.Text = "Pos Start = Min" And Not PosStopToolStripMenuItem.Text = "Pos Stop = Max" And (Player.Ctlcontrols.currentPosition < pos_play Or Player.Ctlcontrols.currentPosition >= pos_stop) Then
                Player.Ctlcontrols.play()
                Player.Ctlcontrols.currentPosition = pos_play
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the current position as the loop start and turns repeat on. When a stop marker
    ''' exists, the start must be at least 3 s before it. For example, with stop 20, a position of
    ''' 16 is accepted, and 17.5 is refused with a message.
    ''' </summary>
    Private Sub SalvaPosStartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvaPosStartToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Me.RipetiBranoToolStripMenuItem.Checked = False
            Me.Timer1.Enabled = False
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            Me.RipetiBranoToolStripMenuItem.Checked = True
            If PosStopToolStripMenuItem.Text = "Pos Stop = Max" Then
                pos_play = Player.Ctlcontrols.currentPosition
                PosStartToolStripMenuItem.Text = "Pos Start = " & (pos_play.ToString)
                Me.Timer1.Enabled = True
            Else
                If Player.Ctlcontrols.currentPosition <= pos_stop - 3 Then
                    pos_play = Player.Ctlcontrols.currentPosition
                    PosStartToolStripMenuItem.Text = "Pos Start = " & (pos_play.ToString)
                    Me.Timer1.Enabled = True
                Else
                    MsgBox("Il punto di Start deve trovarsi almeno 3 sec. prima del punto di Stop", MsgBoxStyle.Information, " Info")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the current position as the loop stop and turns repeat on. When a start marker
    ''' exists, the stop must be at least 3 s after it. For example, with start 10, a position of 13
    ''' is accepted, and 12 is refused.
    ''' </summary>
    Private Sub SalvaPosStopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvaPosStopToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Me.RipetiBranoToolStripMenuItem.Checked = False
            Me.Timer1.Enabled = False
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            Me.RipetiBranoToolStripMenuItem.Checked = True
            If PosStartToolStripMenuItem.Text = "Pos Start = Min" Then
                pos_stop = Player.Ctlcontrols.currentPosition
                PosStopToolStripMenuItem.Text = "Pos Stop = " & (pos_stop.ToString)
                Me.Timer1.Enabled = True
            Else
                If Player.Ctlcontrols.currentPosition >= pos_play + 3 Then
                    pos_stop = Player.Ctlcontrols.currentPosition
                    PosStopToolStripMenuItem.Text = "Pos Stop = " & (pos_stop.ToString)
                    Me.Timer1.Enabled = True
                Else
                    MsgBox("Il punto di Stop deve trovarsi almeno 3 sec. dopo il punto di Start", MsgBoxStyle.Information, " Info")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears both markers but leaves Timer1 as it was. With both captions at default, the tick
    ''' only restarts a stopped track.
    ''' </summary>
    Private Sub ResetAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetAllToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            pos_play = 0
            pos_stop = 0
            PosStartToolStripMenuItem.Text = "Pos Start = Min" 'si vanno a cacellare le posizioni.. 
            PosStopToolStripMenuItem.Text = "Pos Stop = Max" 'quindi si riporta tutto a default..
        End If

    End Sub

    ''' <summary>
    ''' Clears only the start marker. If a stop marker remains, the loop then restarts from 0.
    ''' </summary>
    Private Sub ResetPosStartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetPosStartToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            pos_play = 0
            PosStartToolStripMenuItem.Text = "Pos Start = Min" 'si cancella la posizione dello start
        End If
    End Sub

    ''' <summary>
    ''' Clears only the stop marker. If a start marker remains, the tick only keeps playback from
    ''' going before it.
    ''' </summary>
    Private Sub ResetPosStopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetPosStopToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.Ctlcontrols.pause()
            pos_stop = 0
            PosStopToolStripMenuItem.Text = "Pos Stop = Max" 'si cancella la posizione dello stop
        End If
    End Sub

    ''' <summary>
    ''' Windows Media Player balance runs from -100 (left) to 100 (right), so this sends the sound
    ''' fully to the right speaker.
    ''' </summary>
    Private Sub BilanciamentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BilanciamentoToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.settings.balance = 100
            ToolStripComboBox1.Text = 100
        End If
    End Sub

    ''' <summary>
    ''' Sends the sound fully to the left speaker, at a balance of -100.
    ''' </summary>
    Private Sub Bilanciamento100ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Bilanciamento100ToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.settings.balance = -100
            ToolStripComboBox1.Text = -100
        End If
    End Sub


    Private Sub ResetBilanciamentoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetBilanciamentoToolStripMenuItem.Click
        If Me.Player.URL = "" Then 'se non c'è niente di caricato nel player
            MsgBox("File Ausilio Non Caricato", MsgBoxStyle.Information, "info")
            Exit Sub
        Else
            Player.settings.balance = 0
            ToolStripComboBox1.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Val turns the combo text into a number and yields 0 for text that is not numeric, which
    ''' centres the balance.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Player.settings.balance = Val(ToolStripComboBox1.Text)
    End Sub


End Class
