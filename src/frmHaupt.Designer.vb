Partial Class frmHaupt
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuDatei As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBeenden As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExtras As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHinzuf As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuestm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInfo As System.Windows.Forms.MenuItem
    Friend WithEvents grpAuswahl As System.Windows.Forms.GroupBox
    Friend WithEvents rdbSchweDe As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDeSchwe As System.Windows.Forms.RadioButton
    Friend WithEvents txtSuche As System.Windows.Forms.TextBox
    Friend WithEvents cmdSuche As System.Windows.Forms.Button
    Friend WithEvents cmdAO As System.Windows.Forms.Button
    Friend WithEvents cmdAE As System.Windows.Forms.Button
    Friend WithEvents cmdUE As System.Windows.Forms.Button
    Friend WithEvents cmdSZ As System.Windows.Forms.Button
    Friend WithEvents lblTrenn As System.Windows.Forms.Label
    Friend WithEvents cmdOE As System.Windows.Forms.Button
    Friend WithEvents mnuOptionen As System.Windows.Forms.MenuItem
    Friend WithEvents lblSprache_2 As System.Windows.Forms.Label
    Friend WithEvents lblSprache_1 As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents mnuHilfe As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReg As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVollvers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGrammatik As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVokabeltrainer As System.Windows.Forms.MenuItem
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuDatei = New System.Windows.Forms.MenuItem
        Me.mnuBeenden = New System.Windows.Forms.MenuItem
        Me.mnuExtras = New System.Windows.Forms.MenuItem
        Me.mnuOptionen = New System.Windows.Forms.MenuItem
        Me.mnuHinzuf = New System.Windows.Forms.MenuItem
        Me.mnuVokabeltrainer = New System.Windows.Forms.MenuItem
        Me.mnuGrammatik = New System.Windows.Forms.MenuItem
        Me.mnuVollvers = New System.Windows.Forms.MenuItem
        Me.mnuReg = New System.Windows.Forms.MenuItem
        Me.mnuQuestm = New System.Windows.Forms.MenuItem
        Me.mnuInfo = New System.Windows.Forms.MenuItem
        Me.mnuHilfe = New System.Windows.Forms.MenuItem
        Me.grpAuswahl = New System.Windows.Forms.GroupBox
        Me.rdbDeSchwe = New System.Windows.Forms.RadioButton
        Me.rdbSchweDe = New System.Windows.Forms.RadioButton
        Me.txtSuche = New System.Windows.Forms.TextBox
        Me.cmdSuche = New System.Windows.Forms.Button
        Me.cmdAO = New System.Windows.Forms.Button
        Me.cmdAE = New System.Windows.Forms.Button
        Me.cmdOE = New System.Windows.Forms.Button
        Me.cmdUE = New System.Windows.Forms.Button
        Me.cmdSZ = New System.Windows.Forms.Button
        Me.lblTrenn = New System.Windows.Forms.Label
        Me.lblSprache_2 = New System.Windows.Forms.Label
        Me.lblSprache_1 = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.grpAuswahl.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDatei, Me.mnuExtras, Me.mnuQuestm})
        '
        'mnuDatei
        '
        Me.mnuDatei.Index = 0
        Me.mnuDatei.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBeenden})
        Me.mnuDatei.Text = "Datei"
        '
        'mnuBeenden
        '
        Me.mnuBeenden.Index = 0
        Me.mnuBeenden.Text = "Beenden"
        '
        'mnuExtras
        '
        Me.mnuExtras.Index = 1
        Me.mnuExtras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOptionen, Me.mnuHinzuf, Me.mnuVokabeltrainer, Me.mnuGrammatik, Me.mnuVollvers, Me.mnuReg})
        Me.mnuExtras.Text = "Extras"
        '
        'mnuOptionen
        '
        Me.mnuOptionen.Index = 0
        Me.mnuOptionen.Text = "Optionen"
        '
        'mnuHinzuf
        '
        Me.mnuHinzuf.Index = 1
        Me.mnuHinzuf.Text = "Wort hinzufügen / entfernen"
        '
        'mnuVokabeltrainer
        '
        Me.mnuVokabeltrainer.Index = 2
        Me.mnuVokabeltrainer.Text = "Vokabeltrainer"
        '
        'mnuGrammatik
        '
        Me.mnuGrammatik.Index = 3
        Me.mnuGrammatik.Text = "Grammatik"
        '
        'mnuVollvers
        '
        Me.mnuVollvers.Index = 4
        Me.mnuVollvers.Text = "Vollversion kaufen (3,79 €)"
        '
        'mnuReg
        '
        Me.mnuReg.Index = 5
        Me.mnuReg.Text = "Registrieren (via Internet)"
        '
        'mnuQuestm
        '
        Me.mnuQuestm.Index = 2
        Me.mnuQuestm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInfo, Me.mnuHilfe})
        Me.mnuQuestm.Text = "?"
        '
        'mnuInfo
        '
        Me.mnuInfo.Index = 0
        Me.mnuInfo.Text = "Info..."
        '
        'mnuHilfe
        '
        Me.mnuHilfe.Index = 1
        Me.mnuHilfe.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHilfe.Text = "Hilfe"
        '
        'grpAuswahl
        '
        Me.grpAuswahl.Controls.Add(Me.rdbDeSchwe)
        Me.grpAuswahl.Controls.Add(Me.rdbSchweDe)
        Me.grpAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAuswahl.Location = New System.Drawing.Point(8, 8)
        Me.grpAuswahl.Name = "grpAuswahl"
        Me.grpAuswahl.Size = New System.Drawing.Size(152, 72)
        Me.grpAuswahl.TabIndex = 0
        Me.grpAuswahl.TabStop = False
        Me.grpAuswahl.Text = "Auswahl"
        '
        'rdbDeSchwe
        '
        Me.rdbDeSchwe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDeSchwe.Location = New System.Drawing.Point(8, 48)
        Me.rdbDeSchwe.Name = "rdbDeSchwe"
        Me.rdbDeSchwe.Size = New System.Drawing.Size(136, 16)
        Me.rdbDeSchwe.TabIndex = 1
        Me.rdbDeSchwe.Text = "Deutsch-Schwedisch"
        '
        'rdbSchweDe
        '
        Me.rdbSchweDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbSchweDe.Location = New System.Drawing.Point(8, 21)
        Me.rdbSchweDe.Name = "rdbSchweDe"
        Me.rdbSchweDe.Size = New System.Drawing.Size(128, 16)
        Me.rdbSchweDe.TabIndex = 3
        Me.rdbSchweDe.Text = "Schwedisch-Deutsch"
        '
        'txtSuche
        '
        Me.txtSuche.Location = New System.Drawing.Point(8, 88)
        Me.txtSuche.Name = "txtSuche"
        Me.txtSuche.Size = New System.Drawing.Size(152, 20)
        Me.txtSuche.TabIndex = 0
        '
        'cmdSuche
        '
        Me.cmdSuche.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdSuche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuche.Location = New System.Drawing.Point(176, 88)
        Me.cmdSuche.Name = "cmdSuche"
        Me.cmdSuche.Size = New System.Drawing.Size(152, 24)
        Me.cmdSuche.TabIndex = 1
        Me.cmdSuche.Text = "Suchen / Sök"
        Me.cmdSuche.UseVisualStyleBackColor = False
        '
        'cmdAO
        '
        Me.cmdAO.BackColor = System.Drawing.Color.Orange
        Me.cmdAO.Location = New System.Drawing.Point(8, 120)
        Me.cmdAO.Name = "cmdAO"
        Me.cmdAO.Size = New System.Drawing.Size(24, 24)
        Me.cmdAO.TabIndex = 3
        Me.cmdAO.TabStop = False
        Me.cmdAO.Text = "å"
        Me.cmdAO.UseVisualStyleBackColor = False
        '
        'cmdAE
        '
        Me.cmdAE.BackColor = System.Drawing.Color.Orange
        Me.cmdAE.Location = New System.Drawing.Point(40, 120)
        Me.cmdAE.Name = "cmdAE"
        Me.cmdAE.Size = New System.Drawing.Size(24, 24)
        Me.cmdAE.TabIndex = 4
        Me.cmdAE.TabStop = False
        Me.cmdAE.Text = "ä"
        Me.cmdAE.UseVisualStyleBackColor = False
        '
        'cmdOE
        '
        Me.cmdOE.BackColor = System.Drawing.Color.Orange
        Me.cmdOE.Location = New System.Drawing.Point(72, 120)
        Me.cmdOE.Name = "cmdOE"
        Me.cmdOE.Size = New System.Drawing.Size(24, 24)
        Me.cmdOE.TabIndex = 5
        Me.cmdOE.TabStop = False
        Me.cmdOE.Text = "ö"
        Me.cmdOE.UseVisualStyleBackColor = False
        '
        'cmdUE
        '
        Me.cmdUE.BackColor = System.Drawing.Color.Orange
        Me.cmdUE.Location = New System.Drawing.Point(104, 120)
        Me.cmdUE.Name = "cmdUE"
        Me.cmdUE.Size = New System.Drawing.Size(24, 24)
        Me.cmdUE.TabIndex = 6
        Me.cmdUE.TabStop = False
        Me.cmdUE.Text = "ü"
        Me.cmdUE.UseVisualStyleBackColor = False
        '
        'cmdSZ
        '
        Me.cmdSZ.BackColor = System.Drawing.Color.Orange
        Me.cmdSZ.Location = New System.Drawing.Point(136, 120)
        Me.cmdSZ.Name = "cmdSZ"
        Me.cmdSZ.Size = New System.Drawing.Size(24, 24)
        Me.cmdSZ.TabIndex = 7
        Me.cmdSZ.TabStop = False
        Me.cmdSZ.Text = "ß"
        Me.cmdSZ.UseVisualStyleBackColor = False
        '
        'lblTrenn
        '
        Me.lblTrenn.BackColor = System.Drawing.Color.Black
        Me.lblTrenn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTrenn.Location = New System.Drawing.Point(8, 152)
        Me.lblTrenn.Name = "lblTrenn"
        Me.lblTrenn.Size = New System.Drawing.Size(320, 1)
        Me.lblTrenn.TabIndex = 10
        '
        'lblSprache_2
        '
        Me.lblSprache_2.BackColor = System.Drawing.SystemColors.Window
        Me.lblSprache_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSprache_2.Location = New System.Drawing.Point(176, 160)
        Me.lblSprache_2.Name = "lblSprache_2"
        Me.lblSprache_2.Size = New System.Drawing.Size(152, 72)
        Me.lblSprache_2.TabIndex = 11
        '
        'lblSprache_1
        '
        Me.lblSprache_1.BackColor = System.Drawing.SystemColors.Window
        Me.lblSprache_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSprache_1.Location = New System.Drawing.Point(8, 160)
        Me.lblSprache_1.Name = "lblSprache_1"
        Me.lblSprache_1.Size = New System.Drawing.Size(152, 72)
        Me.lblSprache_1.TabIndex = 12
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(208, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(120, 48)
        Me.picLogo.TabIndex = 13
        Me.picLogo.TabStop = False
        '
        'frmHaupt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(338, 243)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lblSprache_1)
        Me.Controls.Add(Me.lblSprache_2)
        Me.Controls.Add(Me.lblTrenn)
        Me.Controls.Add(Me.cmdSZ)
        Me.Controls.Add(Me.cmdUE)
        Me.Controls.Add(Me.cmdOE)
        Me.Controls.Add(Me.cmdAE)
        Me.Controls.Add(Me.cmdAO)
        Me.Controls.Add(Me.cmdSuche)
        Me.Controls.Add(Me.txtSuche)
        Me.Controls.Add(Me.grpAuswahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmHaupt"
        Me.Text = "Wörterbuch Schwedisch-Deutsch 4.1"
        Me.TopMost = True
        Me.grpAuswahl.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
