<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Principale
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principale))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FileCaricato = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilmatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AudioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusilioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilmatoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AudioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MetronomoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvvioAutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayTotaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PausaTotaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopTotaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MiniGuidaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Player = New AxWMPLib.AxWindowsMediaPlayer()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Player, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6, Me.FileCaricato})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 457)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(680, 26)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(0, 21)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(156, 21)
        Me.ToolStripStatusLabel1.Text = "www.mediahub.example"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 21)
        Me.ToolStripStatusLabel2.Text = " "
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 20)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 21)
        Me.ToolStripStatusLabel4.Text = " "
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(36, 21)
        Me.ToolStripStatusLabel5.Text = "Stop"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(16, 21)
        Me.ToolStripStatusLabel6.Text = "   "
        '
        'FileCaricato
        '
        Me.FileCaricato.Name = "FileCaricato"
        Me.FileCaricato.Size = New System.Drawing.Size(31, 21)
        Me.FileCaricato.Text = "Path"
        Me.FileCaricato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem1, Me.PlayTotaleToolStripMenuItem, Me.PausaTotaleToolStripMenuItem, Me.StopTotaleToolStripMenuItem, Me.ToolStripMenuItem2, Me.InfoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(680, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BranoToolStripMenuItem, Me.AusilioToolStripMenuItem, Me.ToolStripSeparator4, Me.MetronomoToolStripMenuItem, Me.AvvioAutoToolStripMenuItem, Me.ToolStripSeparator2})
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ApriToolStripMenuItem.Text = "Apri"
        '
        'BranoToolStripMenuItem
        '
        Me.BranoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilmatoToolStripMenuItem, Me.AudioToolStripMenuItem})
        Me.BranoToolStripMenuItem.Name = "BranoToolStripMenuItem"
        Me.BranoToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.BranoToolStripMenuItem.Text = "Brano"
        '
        'FilmatoToolStripMenuItem
        '
        Me.FilmatoToolStripMenuItem.Name = "FilmatoToolStripMenuItem"
        Me.FilmatoToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.FilmatoToolStripMenuItem.Text = "Filmato"
        '
        'AudioToolStripMenuItem
        '
        Me.AudioToolStripMenuItem.Name = "AudioToolStripMenuItem"
        Me.AudioToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AudioToolStripMenuItem.Text = "Audio"
        '
        'AusilioToolStripMenuItem
        '
        Me.AusilioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilmatoToolStripMenuItem1, Me.AudioToolStripMenuItem1, Me.PdfToolStripMenuItem, Me.ImmagineToolStripMenuItem, Me.TestoToolStripMenuItem})
        Me.AusilioToolStripMenuItem.Name = "AusilioToolStripMenuItem"
        Me.AusilioToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.AusilioToolStripMenuItem.Text = "Ausilio"
        '
        'FilmatoToolStripMenuItem1
        '
        Me.FilmatoToolStripMenuItem1.Name = "FilmatoToolStripMenuItem1"
        Me.FilmatoToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.FilmatoToolStripMenuItem1.Text = "Filmato"
        '
        'AudioToolStripMenuItem1
        '
        Me.AudioToolStripMenuItem1.Name = "AudioToolStripMenuItem1"
        Me.AudioToolStripMenuItem1.Size = New System.Drawing.Size(128, 22)
        Me.AudioToolStripMenuItem1.Text = "Audio"
        '
        'PdfToolStripMenuItem
        '
        Me.PdfToolStripMenuItem.Name = "PdfToolStripMenuItem"
        Me.PdfToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.PdfToolStripMenuItem.Text = "Pdf"
        '
        'ImmagineToolStripMenuItem
        '
        Me.ImmagineToolStripMenuItem.Name = "ImmagineToolStripMenuItem"
        Me.ImmagineToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.ImmagineToolStripMenuItem.Text = "Immagine"
        '
        'TestoToolStripMenuItem
        '
        Me.TestoToolStripMenuItem.Name = "TestoToolStripMenuItem"
        Me.TestoToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.TestoToolStripMenuItem.Text = "Testo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(135, 6)
        '
        'MetronomoToolStripMenuItem
        '
        Me.MetronomoToolStripMenuItem.Name = "MetronomoToolStripMenuItem"
        Me.MetronomoToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.MetronomoToolStripMenuItem.Text = "Metronomo"
        '
        'AvvioAutoToolStripMenuItem
        '
        Me.AvvioAutoToolStripMenuItem.Name = "AvvioAutoToolStripMenuItem"
        Me.AvvioAutoToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.AvvioAutoToolStripMenuItem.Text = "Avvio Auto"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(135, 6)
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem1.Text = "|"
        '
        'PlayTotaleToolStripMenuItem
        '
        Me.PlayTotaleToolStripMenuItem.Name = "PlayTotaleToolStripMenuItem"
        Me.PlayTotaleToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.PlayTotaleToolStripMenuItem.Text = "Play Totale"
        '
        'PausaTotaleToolStripMenuItem
        '
        Me.PausaTotaleToolStripMenuItem.Name = "PausaTotaleToolStripMenuItem"
        Me.PausaTotaleToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.PausaTotaleToolStripMenuItem.Text = "Pausa Totale"
        '
        'StopTotaleToolStripMenuItem
        '
        Me.StopTotaleToolStripMenuItem.Name = "StopTotaleToolStripMenuItem"
        Me.StopTotaleToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.StopTotaleToolStripMenuItem.Text = "Stop Totale"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(22, 20)
        Me.ToolStripMenuItem2.Text = "|"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MiniGuidaToolStripMenuItem, Me.InfoToolStripMenuItem1})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.InfoToolStripMenuItem.Text = "?"
        '
        'MiniGuidaToolStripMenuItem
        '
        Me.MiniGuidaToolStripMenuItem.Name = "MiniGuidaToolStripMenuItem"
        Me.MiniGuidaToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.MiniGuidaToolStripMenuItem.Text = "Mini Guida"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(132, 22)
        Me.InfoToolStripMenuItem1.Text = "Info"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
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
        Me.GroupBox1.Size = New System.Drawing.Size(680, 433)
        Me.GroupBox1.TabIndex = 6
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
        Me.Player.Size = New System.Drawing.Size(680, 420)
        Me.Player.TabIndex = 1
        '
        'Principale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(680, 483)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Principale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Player, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ApriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilmatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AudioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusilioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilmatoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AudioToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmagineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RipetiBranoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaPosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaPosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetPosStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetPosStopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayTotaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PausaTotaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopTotaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BilanciamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Bilanciamento100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetBilanciamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Player As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents MiniGuidaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MetronomoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AvvioAutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileCaricato As System.Windows.Forms.ToolStripStatusLabel

End Class
