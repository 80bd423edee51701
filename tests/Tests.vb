Imports System.Runtime.InteropServices

''' <summary>
''' The program's tests, run by mono under Xvfb. They drive Principale's default instance and the
''' windows it opens as a user would: menu clicks, the Open dialog answered with a crypted lesson
''' file made here, message boxes read and closed by a timer.
''' </summary>
Module Tests
    ''' <summary>
    ''' Binds the C library's _exit, which ends the process at once without the .NET shutdown, so
    ''' the code passed to it is the process's exit status.
    ''' </summary>
    <DllImport("libc")>
    Private Sub _exit(ByVal code As Integer)
    End Sub

    ''' <summary>
    ''' My.Forms hands out each window's default instance, created on first access and made anew
    ''' once the old one is disposed. These are the same instances that Module1 reaches, for example
    ''' A_avi.MenuStrip1, so the tests see what the program's own code sees.
    ''' </summary>
    Private ReadOnly Forms As WindowsApplication1.My.MyProject.MyForms = WindowsApplication1.My.MyProject.Forms
    ''' <summary>
    ''' decrypt_file writes its prefix.ext files into this folder, so the tests look here for
    ''' decoded and leftover files.
    ''' </summary>
    Private ReadOnly install As String = Application.StartupPath
    ''' <summary>
    ''' A temporary folder named after the process Id holds the crypted inputs made by Cripta. Main
    ''' creates it before the first test and deletes it after the last.
    ''' </summary>
    Private ReadOnly lezioni As String = Path.Combine(Path.GetTempPath(), "lezioni_" & Process.GetCurrentProcess().Id)
    ''' <summary>Texts of the message boxes that the last Esegui closed.</summary>
    Private ReadOnly messaggi As New List(Of String)
    ''' <summary>Answers for the Open dialogs to come: a full path, or "" to cancel.</summary>
    Private ReadOnly da_aprire As New Queue(Of String)
    ''' <summary>What to do with a modal window of that Name when it shows.</summary>
    Private ReadOnly gestori As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' Holds the modal windows whose handler is running now. The handler can run its own Esegui,
    ''' and that timer ticks while the window is still open. Rispondi skips these windows, so it
    ''' answers the message boxes above them instead of calling the handler again.
    ''' </summary>
    Private ReadOnly in_gestione As New HashSet(Of Form)
    ''' <summary>
    ''' Records when Rispondi first saw each window that is neither a message box nor the Open
    ''' dialog, for the two-second grace below. Entries are never removed.
    ''' </summary>
    Private ReadOnly comparsa As New Dictionary(Of Form, Date)
    Private passati, falliti As Integer

    ''' <summary>
    ''' The tests share Principale's default instance and build on one another, so their order
    ''' matters. The first one shows Principale and unlocks its menus. Later ones use the files,
    ''' loop points and helper windows left by earlier ones. Chiusura closes everything before
    ''' Registrazione shows a new instance. Because Prova catches failures, one failing test doesn't
    ''' stop the rest.
    ''' </summary>
    Sub Main()
        Directory.CreateDirectory(lezioni)
        ' Must run first: it is the test that shows Principale, and it deletes the leftover
        ' decoded files.
        Prova("start: licence gate and leftover files", AddressOf Avvio_blocco_licenza)
        Prova("helpers, metronome, loop and balance need a main file", AddressOf Senza_file_principale)
        Prova("open main video", AddressOf Apri_filmato_principale)
        Prova("open main audio resets loop, balance, repeat and helpers", AddressOf Apri_audio_principale)
        Prova("cancelled open only restores the controls", AddressOf Apri_annullato)
        Prova("Stop while decoding, or an unwritable file, plays File Def", AddressOf File_def)
        Prova("player_free plays the chosen file as it is", AddressOf Player_free)
        Prova("loop: 3-second rule, seek back, restart, resets", AddressOf Ripeti_sezione)
        Prova("balance", AddressOf Bilanciamento)
        Prova("helper video and audio, driven together with the main file", AddressOf Ausili_filmato_audio)
        Prova("helper loop: 3-second rule and seek back; main loop seeks helpers", AddressOf Ripeti_negli_ausili)
        Prova("helper pdf, image and text; text font 5-25", AddressOf Ausili_pdf_immagine_testo)
        Prova("clicking the video toggles play and pause", AddressOf Clic_sul_video)
        Prova("metronome: tempo names, seconds, ticks", AddressOf Metronomo_tempi)
        Prova("Avvio Auto reopens the metronome with its tempo and volume", AddressOf Avvio_auto)
        Prova("Mini Guida shows help.txt, font 5-25", AddressOf Mini_guida)
        Prova("Mini Guida without help.txt shows the error and closes", AddressOf Mini_guida_senza_file)
        Prova("Info shows the credits", AddressOf Crediti)
        Prova("closing Principale closes the helpers and deletes the decoded files", AddressOf Chiusura)
        ' Chiusura has disposed the previous Principale, so Forms.Principale here is a fresh
        ' default instance that goes through startup again.
        Prova("start with AX_Nllu_def.dll: Reg refuses and the program closes", AddressOf Registrazione)
        Directory.Delete(lezioni, True)
        Console.WriteLine(passati & " passed, " & falliti & " failed")
        Console.Out.Flush()
        ' Mono may crash in a finalizer after the forms are gone; leave at once with the result.
        _exit(If(falliti = 0, 0, 1))
    End Sub

    ''' <summary>
    ''' Any exception counts as a failure, whether from Verifica, from Uguale or from the program.
    ''' Its message is printed after the test name, and the run continues.
    ''' </summary>
    Private Sub Prova(ByVal nome As String, ByVal test As Action)
        Try
            test()
            passati += 1
            Console.WriteLine("ok   " & nome)
        Catch ex As Exception
            falliti += 1
            Console.WriteLine("FAIL " & nome & ": " & ex.Message)
        End Try
    End Sub

    Private Sub Verifica(ByVal condizione As Boolean, ByVal cosa As String)
        If Not condizione Then Throw New Exception(cosa)
    End Sub

    ''' <summary>
    ''' Object.Equals compares boxed values, so both sides must have the same type. Uguale(25,
    ''' Font.Size) would fail, because an Integer 25 isn't equal to a Single 25.0. That is why the
    ''' callers pass 25.0F and compare enums with enums.
    ''' </summary>
    Private Sub Uguale(ByVal atteso As Object, ByVal ottenuto As Object, ByVal cosa As String)
        If Not Equals(atteso, ottenuto) Then Throw New Exception(cosa & ": expected <" & CStr(atteso) & "> got <" & CStr(ottenuto) & ">")
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers the modal windows it opens, and returns the texts of
    ''' the message boxes closed on the way.
    ''' </summary>
    Private Function Esegui(ByVal azione As Action) As List(Of String)
        ' messaggi is shared by every Esegui, so it is emptied here. The copy returned at the end
        ' is not changed by later calls.
        messaggi.Clear()
        ' A Windows Forms Timer ticks on the UI thread whenever messages are pumped, including
        ' inside ShowDialog, inside a message box's loop and inside DoEvents. That lets it answer
        ' windows that the blocking action opens.
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, AddressOf Rispondi
        timer.Start()
        Try
            azione()
            ' Windows that open after the action has returned, and events still pending, get 150
            ' ms to be answered and processed.
            Attendi(150)
        Finally
            ' Disposing the timer stops the answers, so no window is answered outside an Esegui.
            ' Handlers left in gestori stay there for a later call.
            timer.Dispose()
        End Try
        Return New List(Of String)(messaggi)
    End Function

    ''' <summary>Answers the topmost modal window, one a tick.</summary>
    Private Sub Rispondi(ByVal sender As Object, ByVal e As EventArgs)
        ' OpenForms lists windows in the order they opened, so the last match is the newest modal
        ' window. Only that one is handled on this tick.
        Dim finestra As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not in_gestione.Contains(f))
        If finestra Is Nothing Then
            Return
        ElseIf finestra.Text = "Open" Then
            ' Each Open dialog takes the next queued answer, in order. Apri enqueues exactly one
            ' answer before each click.
            Dim percorso As String = da_aprire.Dequeue()
            ' Closing the dialog without a file is the cancel case that Apri_annullato checks.
            If percorso = "" Then
                finestra.Close()
            Else
                ' The second ComboBox, in the depth-first order given by Controlli, receives the
                ' full path. Clicking the button labelled Open then confirms it.
                Controlli(finestra).OfType(Of ComboBox)().ElementAt(1).Text = percorso
                Controlli(finestra).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End If
        ElseIf gestori.ContainsKey(finestra.Name) Then
            Dim gestore As Action(Of Form) = gestori(finestra.Name)
            ' The handler is removed before it runs, so it serves a single window once. A later
            ' window with the same Name falls through to the default handling.
            gestori.Remove(finestra.Name)
            ' The window is marked while its handler runs, so ticks of nested Esegui calls pass
            ' over it.
            in_gestione.Add(finestra)
            gestore(finestra)
            in_gestione.Remove(finestra)
        Else
            ' A message box is recognised by its private instance field msgbox_text, read through
            ' reflection. Windows without that field are treated as other modal windows.
            Dim testo = finestra.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If testo Is Nothing Then
                ' Any other window is given two seconds to close itself, then closed and named.
                If Not comparsa.ContainsKey(finestra) Then comparsa(finestra) = Date.Now
                If Date.Now < comparsa(finestra).AddSeconds(2) Then Return
            End If
            ' Message boxes are recorded by their text and other windows by their Name.
            ' Mini_guida_senza_file, for example, expects a single recorded text that contains
            ' "help.txt".
            messaggi.Add(If(testo Is Nothing, finestra.Name, CStr(testo.GetValue(finestra))))
            finestra.Close()
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, each parent before its children. For a form holding a
    ''' panel that holds a combo box, it yields the panel and then the combo box.
    ''' </summary>
    Private Function Controlli(ByVal padre As Control) As IEnumerable(Of Control)
        Return padre.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controlli(c)))
    End Function

    ''' <summary>
    ''' Waits for the given wall-clock time while pumping messages every 5 ms. During the wait the
    ''' program's timers tick and the player position keeps moving. A long DoEvents can push the
    ''' wait past its end.
    ''' </summary>
    Private Sub Attendi(ByVal millisecondi As Integer)
        Dim fine As Date = Date.Now.AddMilliseconds(millisecondi)
        Do While Date.Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>Writes a crypted lesson file (each byte XOR 9) and returns its path.</summary>
    Private Function Cripta(ByVal nome As String, ByVal contenuto As Byte()) As String
        Dim percorso As String = Path.Combine(lezioni, nome)
        ' Uses the same XOR 9 as decrypt_file, so decoding gives back the original bytes. For
        ' example, "R" (0x52) is stored as 0x5B, and 0x5B XOR 9 is 0x52 again.
        File.WriteAllBytes(percorso, contenuto.Select(Function(b) CByte(b Xor 9)).ToArray())
        Return percorso
    End Function

    ''' <summary>Clicks a menu item of a window, answering the Open dialog with the file given.</summary>
    Private Function Apri(ByVal voce As ToolStripMenuItem, ByVal percorso As String) As List(Of String)
        ' The answer must be queued before the click, because the dialog can open and be answered
        ' during PerformClick.
        da_aprire.Enqueue(percorso)
        Return Esegui(AddressOf voce.PerformClick)
    End Function


    ''' <summary>
    ''' The names decrypt_file writes: P for the main player and A for the helper windows, each with
    ''' its extension. Both the start and the close of the program must remove them.
    ''' </summary>
    Private ReadOnly temporanei As String() = {"P.avi", "P.mp3", "A.avi", "A.mp3", "A.pdf", "A.jpg", "A.txt"}

    Private Sub Avvio_blocco_licenza()
        For Each nome In temporanei
            File.WriteAllText(Path.Combine(install, nome), "vecchio")
        Next
        ' Show runs inside Esegui, so the message box raised while Principale starts is answered
        ' and recorded.
        Dim visti = Esegui(AddressOf Forms.Principale.Show)
        Uguale("ERROR LOGIN - Reinstallare il Software", visti.Single(), "message")
        ' The expected title is built from soft_player and vers_softw, so it follows any change to
        ' those fields.
        Uguale(Module1.soft_player & " " & Module1.vers_softw & " - ERROR LOGIN - Reinstallare il Software", Forms.Principale.Text, "title")
        Verifica(Not Forms.Principale.MenuStrip1.Enabled, "menus locked")
        For Each nome In temporanei
            Verifica(Not File.Exists(Path.Combine(install, nome)), nome & " deleted at start")
        Next
        ' Behind the gate: the tests unlock the menus themselves.
        Forms.Principale.MenuStrip1.Enabled = True
    End Sub

    ''' <summary>
    ''' Each listed item must refuse with exactly this message while no main file is loaded.
    ''' SingleOrDefault gives Nothing when no message appeared, which makes Uguale fail, and it
    ''' throws when more than one appeared.
    ''' </summary>
    Private Sub Senza_file_principale()
        Dim p = Forms.Principale
        For Each voce In {p.FilmatoToolStripMenuItem1, p.AudioToolStripMenuItem1, p.PdfToolStripMenuItem, p.ImmagineToolStripMenuItem,
                          p.TestoToolStripMenuItem, p.MetronomoToolStripMenuItem, p.AvvioAutoToolStripMenuItem, p.RipetiBranoToolStripMenuItem,
                          p.SalvaPosStartToolStripMenuItem, p.SalvaPosStopToolStripMenuItem, p.ResetPosStartToolStripMenuItem,
                          p.ResetPosStopToolStripMenuItem, p.ResetAllToolStripMenuItem, p.BilanciamentoToolStripMenuItem,
                          p.Bilanciamento100ToolStripMenuItem, p.ResetBilanciamentoToolStripMenuItem}
            Uguale("File Principale Non Caricato", Esegui(AddressOf voce.PerformClick).SingleOrDefault(), voce.Text)
        Next
        ' Only Principale may be open: none of the refused items may open a helper, the metronome
        ' or another window.
        Uguale(1, Application.OpenForms.Count, "no window opened")
        Verifica(Not p.AvvioAutoToolStripMenuItem.Checked And Not p.RipetiBranoToolStripMenuItem.Checked And Not p.Timer1.Enabled, "nothing left on")
        Uguale("Pos Start = Min", p.PosStartToolStripMenuItem.Text, "start")
    End Sub

    Private Sub Apri_filmato_principale()
        Dim contenuto = Text.Encoding.ASCII.GetBytes("RIFF filmato della lezione")
        Dim lezione = Cripta("lezione.avi", contenuto)
        Dim visti = Apri(Forms.Principale.FilmatoToolStripMenuItem, lezione)
        Uguale(0, visti.Count, "messages")
        ' The decoded P.avi must match the plaintext byte for byte, which proves the XOR round
        ' trip through decrypt_file.
        Verifica(File.ReadAllBytes(Path.Combine(install, "P.avi")).SequenceEqual(contenuto), "P.avi decoded")
        Uguale(Installato("P.avi"), Forms.Principale.Player.URL, "URL")
        Uguale(WMPLib.WMPPlayState.wmppsPlaying, Forms.Principale.Player.playState, "playing")
        Uguale(lezione, Forms.Principale.FileCaricato.Text, "status bar")
        Verifica(Forms.Principale.MenuStrip1.Enabled And Not Forms.Principale.Timer2.Enabled, "controls restored")
    End Sub

    ''' <summary>
    ''' Sets a balance of 100 and a start point, which turns repeat on, and opens a text helper.
    ''' Opening a new main audio file must then undo all of them.
    ''' </summary>
    Private Sub Apri_audio_principale()
        Dim p = Forms.Principale
        Esegui(AddressOf p.BilanciamentoToolStripMenuItem.PerformClick)
        Esegui(AddressOf p.SalvaPosStartToolStripMenuItem.PerformClick)
        Apri(p.TestoToolStripMenuItem, Cripta("testo.txt", Text.Encoding.ASCII.GetBytes("esercizio")))
        Verifica(Module1.Verifica_A_aperti("A_txt") And p.RipetiBranoToolStripMenuItem.Checked And p.Player.settings.balance = 100, "state before")
        Dim contenuto = Text.Encoding.ASCII.GetBytes("ID3 audio della lezione")
        Dim lezione = Cripta("lezione.mp3", contenuto)
        Apri(p.AudioToolStripMenuItem, lezione)
        Verifica(File.ReadAllBytes(Path.Combine(install, "P.mp3")).SequenceEqual(contenuto), "P.mp3 decoded")
        Uguale(Installato("P.mp3"), p.Player.URL, "URL")
        Uguale(lezione, p.FileCaricato.Text, "status bar")
        Verifica(Not Module1.Verifica_A_aperti("A_txt"), "helper closed")
        Uguale(0, p.Player.settings.balance, "balance")
        Uguale("0", p.ToolStripComboBox1.Text, "combo")
        Uguale("Pos Start = Min", p.PosStartToolStripMenuItem.Text, "start")
        Uguale("Pos Stop = Max", p.PosStopToolStripMenuItem.Text, "stop")
        Verifica(Not p.RipetiBranoToolStripMenuItem.Checked And Not p.Timer1.Enabled, "repeat off")
    End Sub

    ''' <summary>
    ''' A cancelled Open must leave the loaded file in place and only restore the controls that were
    ''' locked during loading.
    ''' </summary>
    Private Sub Apri_annullato()
        Dim p = Forms.Principale
        Dim prima As String = p.Player.URL
        Apri(p.FilmatoToolStripMenuItem, "")
        Uguale(prima, p.Player.URL, "URL kept")
        Verifica(p.MenuStrip1.Enabled And Not p.Timer2.Enabled And Not p.ToolStripStatusLabel5.Visible And p.Player.Ctlenabled, "controls restored")
    End Sub

    Private Sub File_def()
        Dim p = Forms.Principale
        ' 32 MiB of zeros takes 512 of decrypt_file's 65536-byte blocks, each followed by
        ' DoEvents. That gives the 1 ms timer many chances to click "Stop" before the decode ends.
        Dim grande = Cripta("grande.avi", New Byte(32 * 1024 * 1024 - 1) {})
        ' The "Stop" label is clicked as soon as it shows, while the file decodes.
        Dim clic As New Timer With {.Interval = 1}
        AddHandler clic.Tick, Sub()
                                  ' The timer stops after one click, so a later load isn't
                                  ' interrupted.
                                  If p.ToolStripStatusLabel5.Visible Then p.ToolStripStatusLabel5.PerformClick() : clic.Stop()
                              End Sub
        clic.Start()
        Apri(p.FilmatoToolStripMenuItem, grande)
        clic.Dispose()
        Uguale("File Def", p.FileCaricato.Text, "stopped decode")
        Uguale(Installato("click.mp3"), p.Player.URL, "click.mp3 plays")
        ' A P.avi shorter than the full 32 MiB shows that the decode ended partway through.
        Verifica(New FileInfo(Path.Combine(install, "P.avi")).Length < 32 * 1024 * 1024, "decode ended early")
        Apri(p.AudioToolStripMenuItem, Cripta("buono.mp3", {1, 2, 3}))
        ' A folder in the way of P.mp3: the decoded file can't be written.
        File.Delete(Path.Combine(install, "P.mp3"))
        ' A folder with the name of P.mp3 makes FileMode.Create fail, so decrypt_file's Catch
        ' returns False.
        Directory.CreateDirectory(Path.Combine(install, "P.mp3"))
        Try
            Apri(p.AudioToolStripMenuItem, Cripta("buono.mp3", {1, 2, 3}))
            Uguale("File Def", p.FileCaricato.Text, "unwritable")
            Uguale(Installato("click.mp3"), p.Player.URL, "click.mp3 plays")
        Finally
            ' The folder is removed even if the checks fail, so later tests can write P.mp3.
            Directory.Delete(Path.Combine(install, "P.mp3"))
        End Try
    End Sub

    Private Sub Player_free()
        Dim chiaro As String = Path.Combine(lezioni, "chiaro.mp3")
        File.WriteAllText(chiaro, "audio in chiaro")
        ' Removing P.mp3 first makes its absence afterwards show that nothing was decoded.
        File.Delete(Path.Combine(install, "P.mp3"))
        Module1.player_free = True
        Try
            Apri(Forms.Principale.AudioToolStripMenuItem, chiaro)
        Finally
            ' The flag is reset in Finally, so every later test decodes its files again.
            Module1.player_free = False
        End Try
        Uguale(chiaro, Forms.Principale.Player.URL, "URL")
        Verifica(Not File.Exists(Path.Combine(install, "P.mp3")), "nothing decoded")
    End Sub

    Private Sub Ripeti_sezione()
        Dim p = Forms.Principale
        Dim lettore = p.Player.Ctlcontrols
        ' Setting currentPosition moves the player's clock. The saved start is then read back as
        ' inizio instead of being assumed to be 10.
        lettore.currentPosition = 10
        Esegui(AddressOf p.SalvaPosStartToolStripMenuItem.PerformClick)
        Dim inizio As Double = lettore.currentPosition
        Uguale("Pos Start = " & inizio.ToString, p.PosStartToolStripMenuItem.Text, "start saved")
        Verifica(p.RipetiBranoToolStripMenuItem.Checked And p.Timer1.Enabled, "repeat on")
        ' A stop 2.5 s after the start is under the 3-second gap and must be refused. With a start
        ' near 10, a stop at 12.5 is refused and a stop at 20 is accepted.
        lettore.currentPosition = inizio + 2.5
        Uguale("Il punto di Stop deve trovarsi almeno 3 sec. dopo il punto di Start", Esegui(AddressOf p.SalvaPosStopToolStripMenuItem.PerformClick).Single(), "stop too close")
        Uguale("Pos Stop = Max", p.PosStopToolStripMenuItem.Text, "stop refused")
        lettore.currentPosition = 20
        Esegui(AddressOf p.SalvaPosStopToolStripMenuItem.PerformClick)
        Uguale("Pos Stop = 20", p.PosStopToolStripMenuItem.Text, "stop saved")
        ' 17.5 is 2.5 s before the stop at 20, so this start must be refused and the old start
        ' kept.
        lettore.currentPosition = 17.5
        Uguale("Il punto di Start deve trovarsi almeno 3 sec. prima del punto di Stop", Esegui(AddressOf p.SalvaPosStartToolStripMenuItem.PerformClick).Single(), "start too close")
        Uguale("Pos Start = " & inizio.ToString, p.PosStartToolStripMenuItem.Text, "start kept")
        lettore.play()
        ' Playing at 25, past the stop at 20, must send the player back to the start within 700
        ' ms. The check allows up to 1 s of play after the seek.
        lettore.currentPosition = 25
        Attendi(700)
        Verifica(lettore.currentPosition >= inizio And lettore.currentPosition < inizio + 1, "seeked back to the start, at " & lettore.currentPosition)
        lettore.stop()
        ' While repeat is on, a player that was stopped must be playing again after 700 ms.
        Attendi(700)
        Uguale(WMPLib.WMPPlayState.wmppsPlaying, p.Player.playState, "stopped player restarted")
        Esegui(AddressOf p.ResetPosStartToolStripMenuItem.PerformClick)
        Uguale("Pos Start = Min", p.PosStartToolStripMenuItem.Text, "reset start")
        Uguale("Pos Stop = 20", p.PosStopToolStripMenuItem.Text, "stop kept")
        Esegui(AddressOf p.ResetPosStopToolStripMenuItem.PerformClick)
        Uguale("Pos Stop = Max", p.PosStopToolStripMenuItem.Text, "reset stop")
        ' A new start at 30 gives Reset All something to clear on both ends.
        lettore.currentPosition = 30
        Esegui(AddressOf p.SalvaPosStartToolStripMenuItem.PerformClick)
        Esegui(AddressOf p.ResetAllToolStripMenuItem.PerformClick)
        Verifica(p.PosStartToolStripMenuItem.Text = "Pos Start = Min" And p.PosStopToolStripMenuItem.Text = "Pos Stop = Max", "reset all")
        ' Clicking the repeat item again turns repeat off and must stop Timer1.
        Esegui(AddressOf p.RipetiBranoToolStripMenuItem.PerformClick)
        Verifica(Not p.RipetiBranoToolStripMenuItem.Checked And Not p.Timer1.Enabled, "repeat off")
    End Sub

    Private Sub Bilanciamento()
        Dim p = Forms.Principale
        ' Each item has its expected balance: 100, -100 and 0. The combo box must show the same
        ' number as text.
        For Each caso In {Tuple.Create(p.BilanciamentoToolStripMenuItem, 100), Tuple.Create(p.Bilanciamento100ToolStripMenuItem, -100), Tuple.Create(p.ResetBilanciamentoToolStripMenuItem, 0)}
            Esegui(AddressOf caso.Item1.PerformClick)
            Uguale(caso.Item2, p.Player.settings.balance, caso.Item1.Text)
            Uguale(caso.Item2.ToString, p.ToolStripComboBox1.Text, caso.Item1.Text & " combo")
        Next
        ' Choosing "-50" in the combo box must set the balance directly.
        p.ToolStripComboBox1.SelectedItem = "-50"
        Uguale(-50, p.Player.settings.balance, "combo value")
    End Sub

    Private Sub Ausili_filmato_audio()
        Dim p = Forms.Principale
        Dim video = Cripta("ausilio.avi", Text.Encoding.ASCII.GetBytes("RIFF filmato di ausilio"))
        Dim audio = Cripta("ausilio.mp3", Text.Encoding.ASCII.GetBytes("ID3 audio di ausilio"))
        Apri(p.FilmatoToolStripMenuItem1, video)
        Apri(p.AudioToolStripMenuItem1, audio)
        Verifica(File.ReadAllText(Path.Combine(install, "A.avi")) = "RIFF filmato di ausilio", "A.avi decoded")
        Verifica(File.ReadAllText(Path.Combine(install, "A.mp3")) = "ID3 audio di ausilio", "A.mp3 decoded")
        Uguale(Installato("A.avi"), Forms.A_avi.Player.URL, "A_avi URL")
        Uguale(Installato("A.mp3"), Forms.A_mp3.Player.URL, "A_mp3 URL")
        Uguale(video, Forms.A_avi.FileCaricato.Text, "A_avi status")
        Uguale(audio, Forms.A_mp3.FileCaricato.Text, "A_mp3 status")
        ' The three Totale items appear once helper players are open, and each one drives all
        ' three players together.
        Verifica(p.PlayTotaleToolStripMenuItem.Visible And p.PausaTotaleToolStripMenuItem.Visible And p.StopTotaleToolStripMenuItem.Visible, "Totale items shown")
        Dim lettori = {p.Player, Forms.A_avi.Player, Forms.A_mp3.Player}
        For Each caso In {Tuple.Create(p.PausaTotaleToolStripMenuItem, WMPLib.WMPPlayState.wmppsPaused),
                          Tuple.Create(p.PlayTotaleToolStripMenuItem, WMPLib.WMPPlayState.wmppsPlaying),
                          Tuple.Create(p.StopTotaleToolStripMenuItem, WMPLib.WMPPlayState.wmppsStopped)}
            Esegui(AddressOf caso.Item1.PerformClick)
            Verifica(lettori.All(Function(l) l.playState = caso.Item2), caso.Item1.Text)
        Next
        ' The flat frame of each group box is drawn on the paint's Graphics, which stays usable.
        Dim dipingi = GetType(Control).GetMethod("OnPaint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each riquadro In {p.GroupBox1, Forms.A_avi.GroupBox1, Forms.A_mp3.GroupBox1}
            ' OnPaint is protected, so it is called through reflection on a bitmap the size of the
            ' group box.
            Using tela As New Drawing.Bitmap(riquadro.Width, riquadro.Height), g = Drawing.Graphics.FromImage(tela)
                dipingi.Invoke(riquadro, {New PaintEventArgs(g, riquadro.ClientRectangle)})
                ' Drawing on g after OnPaint throws if the paint handler has disposed it.
                g.FillRectangle(Drawing.Brushes.White, 0, 0, 1, 1)
                ' The bottom-left pixel must be black, which is the bottom edge of the frame.
                ' Parent.Name names the window in any failure message.
                Uguale(Drawing.Color.Black.ToArgb(), tela.GetPixel(0, riquadro.Height - 1).ToArgb(), riquadro.Parent.Name & " frame")
            End Using
        Next
        ' A helper keeps its own balance, separate from the main player's.
        Esegui(AddressOf Forms.A_avi.Bilanciamento100ToolStripMenuItem.PerformClick)
        Uguale(-100, Forms.A_avi.Player.settings.balance, "helper balance")
        ' While the main repeat is on, the loop items of the helpers must be locked. Turning it
        ' off must unlock them.
        Esegui(AddressOf p.RipetiBranoToolStripMenuItem.PerformClick)
        For Each ausilio In {Tuple.Create(Forms.A_avi.RipetiBranoToolStripMenuItem, Forms.A_avi.SalvaPosStartToolStripMenuItem),
                             Tuple.Create(Forms.A_mp3.RipetiBranoToolStripMenuItem, Forms.A_mp3.SalvaPosStopToolStripMenuItem)}
            Verifica(Not ausilio.Item1.Enabled And Not ausilio.Item2.Enabled, "helper loop locked while main repeat is on")
        Next
        Esegui(AddressOf p.RipetiBranoToolStripMenuItem.PerformClick)
        Verifica(Forms.A_avi.RipetiBranoToolStripMenuItem.Enabled And Forms.A_mp3.SalvaPosStopToolStripMenuItem.Enabled, "unlocked again")
    End Sub

    ''' <summary>
    ''' Uses the helper windows left open by Ausili_filmato_audio. With a start near 5, a stop at 7
    ''' is refused, a stop at 9 is accepted, and then a start at 8 (1 s before the stop) is refused.
    ''' </summary>
    Private Sub Ripeti_negli_ausili()
        Dim h = Forms.A_mp3
        Dim lettore = h.Player.Ctlcontrols
        lettore.play()
        lettore.currentPosition = 5
        Esegui(AddressOf h.SalvaPosStartToolStripMenuItem.PerformClick)
        Dim inizio As Double = lettore.currentPosition
        Uguale("Pos Start = " & inizio.ToString, h.PosStartToolStripMenuItem.Text, "helper start")
        lettore.currentPosition = inizio + 2
        Uguale("Il punto di Stop deve trovarsi almeno 3 sec. dopo il punto di Start", Esegui(AddressOf h.SalvaPosStopToolStripMenuItem.PerformClick).Single(), "helper stop too close")
        lettore.currentPosition = 9
        Esegui(AddressOf h.SalvaPosStopToolStripMenuItem.PerformClick)
        Uguale("Pos Stop = 9", h.PosStopToolStripMenuItem.Text, "helper stop")
        lettore.currentPosition = 8
        Uguale("Il punto di Start deve trovarsi almeno 3 sec. prima del punto di Stop", Esegui(AddressOf h.SalvaPosStartToolStripMenuItem.PerformClick).Single(), "helper start too close")
        lettore.play()
        ' 12 is past the helper's stop at 9, so the helper must seek back to its own start.
        lettore.currentPosition = 12
        Attendi(700)
        Verifica(lettore.currentPosition >= inizio And lettore.currentPosition < inizio + 1, "helper seeked back, at " & lettore.currentPosition)
        ' The main loop seeks the helpers to its own start.
        Dim p = Forms.Principale
        p.Player.Ctlcontrols.currentPosition = 40
        Esegui(AddressOf p.SalvaPosStartToolStripMenuItem.PerformClick)
        Dim principale_inizio As Double = p.Player.Ctlcontrols.currentPosition
        Esegui(AddressOf p.PlayTotaleToolStripMenuItem.PerformClick)
        ' 30 lies before the main start of about 40. All three players, helpers included, must end
        ' up within 1 s after that start.
        p.Player.Ctlcontrols.currentPosition = 30
        Attendi(700)
        For Each l In {p.Player, Forms.A_avi.Player, h.Player}
            Verifica(l.Ctlcontrols.currentPosition >= principale_inizio And l.Ctlcontrols.currentPosition < principale_inizio + 1, l.Parent.Parent.Name & " seeked to the main start, at " & l.Ctlcontrols.currentPosition)
        Next
        ' Clears the main loop and turns repeat off, so later tests start with no loop.
        Esegui(AddressOf p.ResetAllToolStripMenuItem.PerformClick)
        Esegui(AddressOf p.RipetiBranoToolStripMenuItem.PerformClick)
    End Sub

    Private Sub Ausili_pdf_immagine_testo()
        Dim p = Forms.Principale
        Dim pdf = Cripta("spartito.pdf", Text.Encoding.ASCII.GetBytes("%PDF-1.4 spartito"))
        Apri(p.PdfToolStripMenuItem, pdf)
        Uguale("%PDF-1.4 spartito", File.ReadAllText(Path.Combine(install, "A.pdf")), "A.pdf decoded")
        Uguale(Installato("A.pdf"), Forms.A_pdf.PDF.src, "pdf shown")
        Uguale("Ausilio Pdf - " & pdf, Forms.A_pdf.Text, "pdf title")
        ' A real 40×30 JPEG is built in memory, so the image window must decode and display it,
        ' not just load its path.
        Dim immagine As New IO.MemoryStream()
        Using disegno As New Drawing.Bitmap(40, 30)
            disegno.Save(immagine, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Apri(p.ImmagineToolStripMenuItem, Cripta("accordi.jpg", immagine.ToArray()))
        Verifica(File.ReadAllBytes(Path.Combine(install, "A.jpg")).SequenceEqual(immagine.ToArray()), "A.jpg decoded")
        Uguale(Installato("A.jpg"), Forms.A_jpg.JPG.ImageLocation, "image location")
        Verifica(Forms.A_jpg.JPG.Image IsNot Nothing AndAlso Forms.A_jpg.JPG.Image.Width = 40, "image shown")
        Apri(p.TestoToolStripMenuItem, Cripta("esercizio.txt", Text.Encoding.ASCII.GetBytes("Scala di Do maggiore")))
        Dim t = Forms.A_txt
        Uguale("Scala di Do maggiore", t.TXT.Text, "text shown")
        Verifica(Font_ai_limiti(t.CarattereToolStripMenuItem, t.CarattereToolStripMenuItem1, t.TXT), "text font bounds")
    End Sub

    ''' <summary>
    ''' Clicks "Carattere +" until the window refuses, then "Carattere -" likewise: the font must
    ''' stop at 25 and at 5, each time with its message.
    ''' </summary>
    Private Function Font_ai_limiti(ByVal piu As ToolStripMenuItem, ByVal meno As ToolStripMenuItem, ByVal testo As RichTextBox) As Boolean
        ' Clicks one item until a message appears, at most 31 times. Each click without a message
        ' is a size step. The message must be the only one, and the size must have stopped at 25
        ' or 5, compared as a Single.
        For Each caso In {Tuple.Create(piu, 25.0F, " Diminuire la dimensione del carattere"), Tuple.Create(meno, 5.0F, " Aumentare la dimensione del carattere")}
            Dim visti As List(Of String)
            Dim clic As Integer = 0
            Do
                visti = Esegui(AddressOf caso.Item1.PerformClick)
                clic += 1
            Loop Until visti.Count > 0 Or clic > 30
            Uguale(caso.Item3, visti.Single(), caso.Item1.Text)
            Uguale(caso.Item2, testo.Font.Size, caso.Item1.Text & " size")
        Next
        Return True
    End Function

    Private Sub Clic_sul_video()
        For Each lettore In {Forms.Principale.Player, Forms.A_avi.Player}
            lettore.Ctlcontrols.play()
            ' OnClick is protected. Calling it raises ClickEvent the way a user's click would, and
            ' each call must toggle between pause and play.
            Dim clic = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            clic.Invoke(lettore, {EventArgs.Empty})
            Uguale(WMPLib.WMPPlayState.wmppsPaused, lettore.playState, lettore.Parent.Parent.Name & " paused")
            clic.Invoke(lettore, {EventArgs.Empty})
            Uguale(WMPLib.WMPPlayState.wmppsPlaying, lettore.playState, lettore.Parent.Parent.Name & " playing")
        Next
    End Sub

    Private Sub Metronomo_tempi()
        Dim p = Forms.Principale
        Esegui(AddressOf p.MetronomoToolStripMenuItem.PerformClick)
        Dim m = Forms.Metronomo
        Verifica(Module1.Verifica_A_aperti("Metronomo"), "metronome open")
        ' The metronome opens with tempo_metronomo and volume_metronomo, 60 and 50. At 60 BPM a
        ' beat lasts " 1" second.
        Verifica(m.Metro.Value = 60 And m.Volume.Value = 50 And m.Label1.Text = "60" And m.Label4.Text = "Largo" And m.Label2.Text = " 1", "opens at 60 BPM, volume 50")
        ' The expected seconds are 60 divided by BPM, to three decimals: 60/40 = 1.5, 60/66 =
        ' 0.909… and 60/208 = 0.288…. The text starts with a space and has no leading zero.
        For Each caso In {Tuple.Create(40, "Largo", " 1.5"), Tuple.Create(66, "Larghetto", " .909"), Tuple.Create(208, "Prestissimo", " .288")}
            m.Metro.Value = caso.Item1
            Esegui(AddressOf m.Button1.PerformClick)
            Uguale(caso.Item2, m.Label4.Text, caso.Item1 & " name")
            Uguale(caso.Item3, m.Label2.Text, caso.Item1 & " seconds")
            Verifica(m.Timer1.Enabled And Not m.Label7.Visible, "started")
        Next
        ' 400 ms lets the running timer tick and play click.mp3.
        Attendi(400)
        Uguale(Installato("click.mp3"), m.Player.URL, "click.mp3")
        Uguale(WMPLib.WMPPlayState.wmppsPlaying, m.Player.playState, "ticked")
        Esegui(AddressOf m.Button2.PerformClick)
        Verifica(Not m.Timer1.Enabled And m.Label7.Visible, "stopped")
        m.Close()
        ' Closing the metronome without Avvio Auto must bring the tempo back to 60, so it isn't
        ' reused.
        Uguale(60, Module1.tempo_metronomo, "without Avvio Auto the tempo goes back to 60")
    End Sub

    ''' <summary>
    ''' With Avvio Auto on, loading a new main file must reopen the metronome with the tempo and
    ''' volume set before. At 150 BPM the tempo is named Allegro.
    ''' </summary>
    Private Sub Avvio_auto()
        Dim p = Forms.Principale
        Esegui(AddressOf p.AvvioAutoToolStripMenuItem.PerformClick)
        Verifica(p.AvvioAutoToolStripMenuItem.Checked, "Avvio Auto on")
        Esegui(AddressOf p.MetronomoToolStripMenuItem.PerformClick)
        Forms.Metronomo.Metro.Value = 150
        Forms.Metronomo.Volume.Value = 80
        Apri(p.FilmatoToolStripMenuItem, Cripta("lezione2.avi", {7, 7, 7}))
        Verifica(Module1.Verifica_A_aperti("Metronomo"), "metronome reopened")
        Uguale(150, Forms.Metronomo.Metro.Value, "tempo kept")
        Uguale(80, Forms.Metronomo.Volume.Value, "volume kept")
        Uguale("Allegro", Forms.Metronomo.Label4.Text, "tempo name")
    End Sub

    Private Sub Mini_guida()
        Dim p = Forms.Principale
        Dim testo As String = Nothing
        Dim limiti As Boolean
        ' Guida is modal, so this handler runs inside Rispondi while the window is open. The
        ' nested Esegui in Font_ai_limiti answers the message boxes shown above it.
        gestori("Guida") = Sub(g)
                               Dim guida = DirectCast(g, WindowsApplication1.Guida)
                               testo = guida.TXT.Text
                               limiti = Font_ai_limiti(guida.CarattereToolStripMenuItem, guida.CarattereToolStripMenuItem1, guida.TXT)
                               guida.Close()
                           End Sub
        Esegui(AddressOf p.MiniGuidaToolStripMenuItem.PerformClick)
        ' Line endings and trailing whitespace are normalised before comparing, so only the text
        ' itself must match.
        Uguale(File.ReadAllText(Path.Combine(install, "help.txt")).Replace(vbCrLf, vbLf).TrimEnd(), testo.Replace(vbCrLf, vbLf).TrimEnd(), "help.txt shown")
        Verifica(limiti, "font bounds")
    End Sub

    Private Sub Mini_guida_senza_file()
        Dim guida As String = Path.Combine(install, "help.txt")
        ' help.txt is moved aside and put back in Finally, so later runs still find it.
        File.Move(guida, guida & ".via")
        Try
            Dim visti = Esegui(AddressOf Forms.Principale.MiniGuidaToolStripMenuItem.PerformClick)
            Verifica(visti.Count = 1 AndAlso visti(0).Contains("help.txt"), "error shown: " & String.Join("|", visti))
            Verifica(Not Module1.Verifica_A_aperti("Guida"), "Guida closed")
        Finally
            File.Move(guida & ".via", guida)
        End Try
    End Sub

    Private Sub Crediti()
        Dim testo As String = Nothing
        ' Info is modal, so its label is read inside the handler before the window is closed.
        gestori("Info") = Sub(i)
                              testo = DirectCast(i, WindowsApplication1.Info).Label1.Text
                              i.Close()
                          End Sub
        Esegui(AddressOf Forms.Principale.InfoToolStripMenuItem1.PerformClick)
        Verifica(testo IsNot Nothing AndAlso testo.StartsWith("Il software"), "credits shown")
    End Sub

    Private Sub Chiusura()
        Dim p = Forms.Principale
        ' The metronome is still open from Avvio_auto and a text helper is opened here. Closing
        ' Principale must close both of them and delete every decoded file.
        Apri(p.TestoToolStripMenuItem, Cripta("esercizio.txt", Text.Encoding.ASCII.GetBytes("Arpeggi")))
        Verifica(Module1.Verifica_A_aperti("A_txt") And Module1.Verifica_A_aperti("Metronomo"), "helpers open")
        Esegui(AddressOf p.Close)
        Uguale(0, Application.OpenForms.Count, "all windows closed")
        For Each nome In temporanei
            Verifica(Not File.Exists(Path.Combine(install, nome)), nome & " deleted at exit")
        Next
    End Sub

    Private Sub Registrazione()
        Dim chiave As String = Path.Combine(install, "AX_Nllu_def.dll")
        ' An empty AX_Nllu_def.dll is enough to make the start open Reg.
        File.WriteAllText(chiave, "")
        Try
            Dim reg As Boolean
            gestori("Reg") = Sub(r)
                                 reg = True
                                 ' Reg's Load has already set reg_close. Closing it must lead
                                 ' Principale to close on its first activation, leaving no window
                                 ' open.
                                 DirectCast(r, WindowsApplication1.Reg).Button1.PerformClick()
                             End Sub
            Dim p = Forms.Principale
            Esegui(AddressOf p.Show)
            Verifica(reg, "Reg opened")
            Verifica(p.IsDisposed And Application.OpenForms.Count = 0, "program closed")
            Verifica(Not File.Exists(Path.Combine(install, "AX_Iniex.dll")), "no registration written")
        Finally
            File.Delete(chiave)
        End Try
    End Sub

    Private Function Installato(ByVal nome As String) As String
        ' Joined with a backslash, exactly as decrypt_file builds StartupPath & "\" & prefix &
        ' ext. Path.Combine could use "/" and then fail the string comparison of URLs.
        Return install & "\" & nome
    End Function
End Module
