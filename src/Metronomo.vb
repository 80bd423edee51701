''' <summary>
''' A metronome window where a tempo slider of 40–208 BPM sets a timer interval of one beat, and
''' each tick plays a click and swings a drawn pendulum between two lines. Tempo and volume are
''' loaded from tempo_metronomo and volume_metronomo and written back on close. set_tempo runs on
''' slider scroll and before each start, so the interval and labels always match the slider. The
''' flag field holds the pendulum side across ticks, and Stop resets it.
''' </summary>
Public Class Metronomo
    Dim flag As Integer = 0
    Dim bpm As Integer = 0
    Dim milliseconds As Integer = 0
    '-------------------------------------------------------------------------------------------------------
    Private Sub Metronomo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Keeps the current slider positions for the next load only when the main window's
        ' auto-start option is checked; otherwise the next opening starts at 60 BPM and volume 50.
        If Principale.AvvioAutoToolStripMenuItem.Checked = True Then
            tempo_metronomo = Metro.Value
            volume_metronomo = Volume.Value
        Else
            tempo_metronomo = 60
            volume_metronomo = 50

        End If
    End Sub
    'IMPOSTO------------------------------------------------------------------------------------------------------------
    Private Sub Metronomo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Button3.Visible = False
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\click.mp3") = True Then
            Player.URL = Application.StartupPath & "\click.mp3"
        End If

        Player.Visible = False
        Timer1.Enabled = False
        Metro.Maximum = 208
        Metro.Minimum = 40
        ' The shared value must lie within the 40–208 range set just above, because TrackBar.Value
        ' rejects values outside Minimum..Maximum.
        Metro.Value = tempo_metronomo
        Volume.Maximum = 100
        Volume.Minimum = 0
        Volume.Value = volume_metronomo
        Player.settings.volume = Volume.Value
        Label3.Text = Str(Volume.Value)
        set_tempo()
    End Sub
    Private Sub set_tempo()
        Dim i As Integer
        bpm = Metro.Value
        Label1.Text = bpm
        ' One beat in milliseconds: at 120 BPM, 60 / 120 * 1000 = 500, and at 208 BPM the result
        ' of 288.46 is rounded to 288 when it is stored in the Integer.
        milliseconds = 60 / Metro.Value * 1000
        Timer1.Interval = milliseconds
        Dim appoggio_second As String = Str(60 / (Metro.Value))
        ' Seconds per beat are cut to at most five characters, and these include the leading space
        ' that Str adds to positive numbers.
        If appoggio_second.Length <= 5 Then
            i = appoggio_second.Length
        Else
            i = 5
        End If
        Label2.Text = appoggio_second.Substring(0, i)
        '--------------
        If Val(Label1.Text) >= 40 And Val(Label1.Text) <= 60 Then
            Label4.Text = "Largo"
        End If
        If Val(Label1.Text) >= 61 And Val(Label1.Text) <= 66 Then
            Label4.Text = "Larghetto"
        End If
        If Val(Label1.Text) >= 67 And Val(Label1.Text) <= 76 Then
            Label4.Text = "Adagio"
        End If
        If Val(Label1.Text) >= 77 And Val(Label1.Text) <= 108 Then
            Label4.Text = "Andante"
        End If
        If Val(Label1.Text) >= 109 And Val(Label1.Text) <= 120 Then
            Label4.Text = "Moderato"
        End If
        If Val(Label1.Text) >= 121 And Val(Label1.Text) <= 168 Then
            Label4.Text = "Allegro"
        End If
        If Val(Label1.Text) >= 169 And Val(Label1.Text) <= 200 Then
            Label4.Text = "Presto"
        End If
        If Val(Label1.Text) >= 201 And Val(Label1.Text) <= 208 Then
            Label4.Text = "Prestissimo"
        End If
        If Val(Label1.Text) < 40 Or Val(Label1.Text) > 208 Then
            Label4.Text = "Fuori Scala"
        End If
    End Sub
    'TEMPO BOTTONI TRACK----------------------------------------------------------------------------------------------------------------
    Private Sub Metro_Scroll(sender As Object, e As System.EventArgs) Handles Metro.Scroll
        set_tempo()
    End Sub

    Private Sub Volume_Scroll(sender As Object, e As System.EventArgs) Handles Volume.Scroll
        Player.settings.volume = Volume.Value
        Label3.Text = Str(Volume.Value)
    End Sub
    'STOP--------------------------------------------------------------------------------------------------------------------------------
    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        ' Erasing means redrawing both lines in the form's background colour; resetting flag makes
        ' the first tick after the next Start show the left line.
        disegna_linea(242, 500, 25, 200, BackColor)
        disegna_linea(252, 500, 484, 200, BackColor)
        Timer1.Enabled = False
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        Label13.Visible = True
        Label14.Visible = True
        flag = 0
    End Sub
    'START-------------------------------------------------------------------------
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click

        ' Recomputes the interval before enabling the timer, so the first beat uses the current
        ' slider value.
        set_tempo()
        Timer1.Enabled = True
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        Label11.Visible = False
        Label12.Visible = False
        Label13.Visible = False
        Label14.Visible = False
    End Sub
    'METODO DISEGNA-----------------------------------------------------------------------------------------
    Private Sub disegna_linea(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal colore As Color)
        ' Draws straight onto the form surface with a 2-pixel pen and disposes both objects on
        ' every call, so the line is not kept when the form repaints.
        Dim pennaDisegno As New Pen(colore, 2)
        Dim disegno As Graphics = CreateGraphics()
        disegno.DrawLine(pennaDisegno, x1, y1, x2, y2)
        pennaDisegno.Dispose()
        disegno.Dispose()
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Player.Ctlcontrols.play()
        ' Alternates each beat: flag 0 erases the right line and paints the left one red, and flag
        ' 1 does the reverse.
        If flag = 0 Then

            flag = 1
            disegna_linea(252, 500, 484, 200, BackColor)
            disegna_linea(242, 500, 25, 200, Color.Red)
        Else
            disegna_linea(242, 500, 25, 200, BackColor)
            disegna_linea(252, 500, 484, 200, Color.Red)
            flag = 0
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        ' Paints both lines red at once; this button is hidden on load.
        disegna_linea(242, 500, 25, 200, Color.Red)
        disegna_linea(252, 500, 484, 200, Color.Red)
    End Sub
End Class
