<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Metronomo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Metronomo))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Metro = New System.Windows.Forms.TrackBar()
        Me.Volume = New System.Windows.Forms.TrackBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_blocco = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer()
        Me.volume_metro = New System.Windows.Forms.Label()
        Me.Label_bpm = New System.Windows.Forms.Label()
        Me.Label_secondi = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_metronomo = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.Metro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(378, 490)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(538, 490)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 29)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Stop"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Metro
        '
        Me.Metro.Location = New System.Drawing.Point(225, 133)
        Me.Metro.Maximum = 208
        Me.Metro.Minimum = 40
        Me.Metro.Name = "Metro"
        Me.Metro.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.Metro.Size = New System.Drawing.Size(45, 342)
        Me.Metro.TabIndex = 3
        Me.Metro.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.Metro.Value = 40
        '
        'Volume
        '
        Me.Volume.Location = New System.Drawing.Point(12, 490)
        Me.Volume.Maximum = 100
        Me.Volume.Name = "Volume"
        Me.Volume.Size = New System.Drawing.Size(187, 45)
        Me.Volume.TabIndex = 4
        Me.Volume.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(216, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 28)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_blocco
        '
        Me.Label_blocco.BackColor = System.Drawing.Color.Teal
        Me.Label_blocco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_blocco.Location = New System.Drawing.Point(225, 502)
        Me.Label_blocco.Name = "Label_blocco"
        Me.Label_blocco.Size = New System.Drawing.Size(45, 19)
        Me.Label_blocco.TabIndex = 6
        '
        'Timer1
        '
        '
        'Player
        '
        Me.Player.Enabled = True
        Me.Player.Location = New System.Drawing.Point(578, 12)
        Me.Player.Name = "Player"
        Me.Player.OcxState = CType(resources.GetObject("Player.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Player.Size = New System.Drawing.Size(63, 60)
        Me.Player.TabIndex = 7
        '
        'volume_metro
        '
        Me.volume_metro.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.volume_metro.Location = New System.Drawing.Point(45, 461)
        Me.volume_metro.Name = "volume_metro"
        Me.volume_metro.Size = New System.Drawing.Size(82, 23)
        Me.volume_metro.TabIndex = 9
        Me.volume_metro.Text = "Volume"
        '
        'Label_bpm
        '
        Me.Label_bpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_bpm.Location = New System.Drawing.Point(216, 77)
        Me.Label_bpm.Name = "Label_bpm"
        Me.Label_bpm.Size = New System.Drawing.Size(69, 28)
        Me.Label_bpm.TabIndex = 10
        Me.Label_bpm.Text = "BMP"
        Me.Label_bpm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_secondi
        '
        Me.Label_secondi.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_secondi.Location = New System.Drawing.Point(339, 74)
        Me.Label_secondi.Name = "Label_secondi"
        Me.Label_secondi.Size = New System.Drawing.Size(103, 23)
        Me.Label_secondi.TabIndex = 11
        Me.Label_secondi.Text = "Secondi"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(435, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 28)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "0"
        '
        'Label_metronomo
        '
        Me.Label_metronomo.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_metronomo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_metronomo.Location = New System.Drawing.Point(213, 0)
        Me.Label_metronomo.Name = "Label_metronomo"
        Me.Label_metronomo.Size = New System.Drawing.Size(277, 43)
        Me.Label_metronomo.TabIndex = 13
        Me.Label_metronomo.Text = "Metronomo"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(339, 122)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(302, 29)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Da 40 a 60 BPM ""Largo"""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(339, 161)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(298, 28)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Da 61 a 66 BPM ""Larghetto"""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(339, 200)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(302, 29)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Da 67 a 76 BPM ""Adagio"""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(339, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(298, 28)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Da 77 a 108 BPM ""Andante"""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(339, 283)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(302, 28)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Da 109 a 120 BPM ""Moderato"""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(339, 323)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(302, 27)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Da 121 a 168 BPM ""Allegro"""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(339, 360)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(302, 30)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Da 169 a 200 BPM ""Presto"""
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(339, 401)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(298, 34)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Da 201 a 208 BPM ""Prestissimo"""
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(23, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 35)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Prestissimo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(497, 48)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(133, 464)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 23)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "100"
        '
        'Metronomo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGreen
        Me.ClientSize = New System.Drawing.Size(652, 530)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label_metronomo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_secondi)
        Me.Controls.Add(Me.Label_bpm)
        Me.Controls.Add(Me.volume_metro)
        Me.Controls.Add(Me.Player)
        Me.Controls.Add(Me.Label_blocco)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Volume)
        Me.Controls.Add(Me.Metro)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Metronomo"
        Me.Text = "Metronomo"
        CType(Me.Metro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Volume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Metro As System.Windows.Forms.TrackBar
    Friend WithEvents Volume As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_blocco As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents volume_metro As System.Windows.Forms.Label
    Friend WithEvents Label_bpm As System.Windows.Forms.Label
    Friend WithEvents Label_secondi As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_metronomo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
