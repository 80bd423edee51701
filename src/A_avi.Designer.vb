<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_avi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_avi))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RipetiBranoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaPosStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaPosStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PosStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PosStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPosStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPosStopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BilanciamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bilanciamento100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetBilanciamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.FileCaricato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriToolStripMenuItem, Me.StrumentiToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(421, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ApriToolStripMenuItem.Text = "Apri"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RipetiBranoToolStripMenuItem, Me.SalvaPosStartToolStripMenuItem, Me.SalvaPosStopToolStripMenuItem, Me.PosStartToolStripMenuItem, Me.PosStopToolStripMenuItem, Me.ResetPosStartToolStripMenuItem, Me.ResetPosStopToolStripMenuItem, Me.ResetAllToolStripMenuItem, Me.ToolStripSeparator1, Me.BilanciamentoToolStripMenuItem, Me.Bilanciamento100ToolStripMenuItem, Me.ResetBilanciamentoToolStripMenuItem, Me.ToolStripComboBox1, Me.ToolStripSeparator3})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'RipetiBranoToolStripMenuItem
        '
        Me.RipetiBranoToolStripMenuItem.CheckOnClick = True
        Me.RipetiBranoToolStripMenuItem.Name = "RipetiBranoToolStripMenuItem"
        Me.RipetiBranoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.RipetiBranoToolStripMenuItem.Text = "Ripeti Brano"
        '
        'SalvaPosStartToolStripMenuItem
        '
        Me.SalvaPosStartToolStripMenuItem.Name = "SalvaPosStartToolStripMenuItem"
        Me.SalvaPosStartToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SalvaPosStartToolStripMenuItem.Text = "Salva Pos Start"
        '
        'SalvaPosStopToolStripMenuItem
        '
        Me.SalvaPosStopToolStripMenuItem.Name = "SalvaPosStopToolStripMenuItem"
        Me.SalvaPosStopToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SalvaPosStopToolStripMenuItem.Text = "Salva Pos Stop"
        '
        'PosStartToolStripMenuItem
        '
        Me.PosStartToolStripMenuItem.Enabled = False
        Me.PosStartToolStripMenuItem.Name = "PosStartToolStripMenuItem"
        Me.PosStartToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PosStartToolStripMenuItem.Text = "Pos Start ="
        '
        'PosStopToolStripMenuItem
        '
        Me.PosStopToolStripMenuItem.Enabled = False
        Me.PosStopToolStripMenuItem.Name = "PosStopToolStripMenuItem"
        Me.PosStopToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PosStopToolStripMenuItem.Text = "Pos Stop ="
        '
        'ResetPosStartToolStripMenuItem
        '
        Me.ResetPosStartToolStripMenuItem.Name = "ResetPosStartToolStripMenuItem"
        Me.ResetPosStartToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetPosStartToolStripMenuItem.Text = "Reset Pos Start"
        '
        'ResetPosStopToolStripMenuItem
        '
        Me.ResetPosStopToolStripMenuItem.Name = "ResetPosStopToolStripMenuItem"
        Me.ResetPosStopToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetPosStopToolStripMenuItem.Text = "Reset Pos Stop"
        '
        'ResetAllToolStripMenuItem
        '
        Me.ResetAllToolStripMenuItem.Name = "ResetAllToolStripMenuItem"
        Me.ResetAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetAllToolStripMenuItem.Text = "Reset Pos Tot"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        'BilanciamentoToolStripMenuItem
        '
        Me.BilanciamentoToolStripMenuItem.Name = "BilanciamentoToolStripMenuItem"
        Me.BilanciamentoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BilanciamentoToolStripMenuItem.Text = "Bilanciamento 100 %"
        '
        'Bilanciamento100ToolStripMenuItem
        '
        Me.Bilanciamento100ToolStripMenuItem.Name = "Bilanciamento100ToolStripMenuItem"
        Me.Bilanciamento100ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.Bilanciamento100ToolStripMenuItem.Text = "Bilanciamento -100 %"
        '
        'ResetBilanciamentoToolStripMenuItem
        '
        Me.ResetBilanciamentoToolStripMenuItem.Name = "ResetBilanciamentoToolStripMenuItem"
        Me.ResetBilanciamentoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetBilanciamentoToolStripMenuItem.Text = "Reset Bilanciamento"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"100", "75", "50", "25", "0", "-25", "-50", "-75", "-100"})
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileCaricato, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 301)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(421, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'FileCaricato
        '
        Me.FileCaricato.Name = "FileCaricato"
        Me.FileCaricato.Size = New System.Drawing.Size(31, 17)
        Me.FileCaricato.Text = "Path"
        Me.FileCaricato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 17)
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.BackColor = System.Drawing.Color.Black
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.Player)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBox1.Location = New System.Drawing.Point(0, 24)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(421, 277)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Player
        '
        Me.Player.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Player.Enabled = True
        Me.Player.Location = New System.Drawing.Point(0, 13)
        Me.Player.Name = "Player"
        Me.Player.OcxState = CType(resources.GetObject("Player.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Player.Padding = New System.Windows.Forms.Padding(3)
        Me.Player.Size = New System.Drawing.Size(421, 264)
        Me.Player.TabIndex = 1
        '
        'A_avi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(421, 323)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "A_avi"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ausilio Filmato"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ApriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RipetiBranoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaPosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaPosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetPosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetPosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BilanciamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bilanciamento100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetBilanciamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents FileCaricato As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer
End Class
