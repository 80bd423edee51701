''' <summary>
''' State and routines shared by Principale and the helper windows.
''' </summary>
Module Module1
    ''' <summary>
    ''' With False every lesson file is decoded by decrypt_file before it plays or shows; with True
    ''' the chosen file is used as it is.
    ''' </summary>
    Public player_free As Boolean = False
    ''' <summary>
    ''' Set when the licence can't be read or the registration is refused; Principale then closes
    ''' on its first activation.
    ''' </summary>
    Public reg_close As Boolean = False
    ''' <summary>
    ''' Either one stops a decode that is running: fine_lavoro when Principale closes, fine_carico
    ''' when the "Stop" label is clicked or a helper window closes.
    ''' </summary>
    Public fine_lavoro As Boolean = False
    Public fine_carico As Boolean = False
    Public utente_iniex As String = ""
    Public soft_player As String = "PentaPlayer_Suite"
    Public vers_softw As String = "1.0"
    ''' <summary>
    ''' The values Metronomo opens with, inside its 40-208 BPM and 0-100 ranges.
    ''' </summary>
    Public tempo_metronomo As Integer = 60
    Public volume_metronomo As Integer = 50

    ''' <summary>
    ''' True when a window of that Name is open. OpenForms is searched so that no default instance
    ''' is created.
    ''' </summary>
    Public Function Verifica_A_aperti(ByVal nome As String) As Boolean
        For Each finestra As Form In My.Application.OpenForms
            If finestra.Name = nome Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Locks the menus of the open helper windows while a file is decoded; abil_menu unlocks them.
    ''' </summary>
    Public Sub disab_menu()
        imposta_menu(False)
    End Sub
    Public Sub abil_menu()
        imposta_menu(True)
    End Sub
    Private Sub imposta_menu(ByVal abilita As Boolean)
        If Verifica_A_aperti("A_avi") Then A_avi.MenuStrip1.Enabled = abilita
        If Verifica_A_aperti("A_mp3") Then A_mp3.MenuStrip1.Enabled = abilita
        If Verifica_A_aperti("A_pdf") Then A_pdf.MenuStrip1.Enabled = abilita
        If Verifica_A_aperti("A_jpg") Then A_jpg.MenuStrip1.Enabled = abilita
        If Verifica_A_aperti("A_txt") Then A_txt.MenuStrip1.Enabled = abilita
    End Sub

    ''' <summary>
    ''' Decodes a crypted lesson file (each byte XOR 9) into StartupPath\prefix.ext, one block at a
    ''' time with DoEvents between blocks, so the progress bar moves and "Stop" can be clicked.
    ''' False when it is stopped or the file can't be read or written.
    ''' </summary>
    Public Function decrypt_file(ByVal file As String, ByVal prefix As String, ByVal ext As String) As Boolean
        fine_carico = False
        Try
            Using origine As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read),
                  destinazione As New IO.FileStream(Application.StartupPath & "\" & prefix & ext, IO.FileMode.Create)
                Dim blocco(65535) As Byte
                Do
                    Application.DoEvents()
                    If fine_carico Or fine_lavoro Then
                        Return False
                    End If
                    Dim letti As Integer = origine.Read(blocco, 0, blocco.Length)
                    If letti = 0 Then
                        Return True
                    End If
                    For i As Integer = 0 To letti - 1
                        blocco(i) = blocco(i) Xor 9
                    Next
                    destinazione.Write(blocco, 0, letti)
                Loop
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
