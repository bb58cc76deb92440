<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerwalten
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grdTabelle As System.Windows.Forms.DataGrid
    Friend WithEvents txtSprache_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSprache_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStichw_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSprache_1 As System.Windows.Forms.Label
    Friend WithEvents lblSprache_2 As System.Windows.Forms.Label
    Friend WithEvents cmdHinzufg As System.Windows.Forms.Button
    Friend WithEvents cmdEntfernen As System.Windows.Forms.Button
    Friend WithEvents lblAnzEintr As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdSZ As System.Windows.Forms.Button
    Friend WithEvents cmdUE As System.Windows.Forms.Button
    Friend WithEvents cmdOE As System.Windows.Forms.Button
    Friend WithEvents cmdAE As System.Windows.Forms.Button
    Friend WithEvents cmdAO As System.Windows.Forms.Button
    Friend WithEvents lblBeschrAnzEintr As System.Windows.Forms.Label
    Friend WithEvents lblStichw As System.Windows.Forms.Label
    Friend WithEvents cmdInvert As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVerwalten))
        Me.grdTabelle = New System.Windows.Forms.DataGrid
        Me.txtSprache_1 = New System.Windows.Forms.TextBox
        Me.txtSprache_2 = New System.Windows.Forms.TextBox
        Me.txtStichw_1 = New System.Windows.Forms.TextBox
        Me.lblSprache_1 = New System.Windows.Forms.Label
        Me.lblSprache_2 = New System.Windows.Forms.Label
        Me.lblStichw = New System.Windows.Forms.Label
        Me.cmdHinzufg = New System.Windows.Forms.Button
        Me.cmdEntfernen = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblBeschrAnzEintr = New System.Windows.Forms.Label
        Me.lblAnzEintr = New System.Windows.Forms.Label
        Me.cmdSZ = New System.Windows.Forms.Button
        Me.cmdUE = New System.Windows.Forms.Button
        Me.cmdOE = New System.Windows.Forms.Button
        Me.cmdAE = New System.Windows.Forms.Button
        Me.cmdAO = New System.Windows.Forms.Button
        Me.cmdInvert = New System.Windows.Forms.Button
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdTabelle
        '
        Me.grdTabelle.CaptionVisible = False
        Me.grdTabelle.DataMember = ""
        Me.grdTabelle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdTabelle.Location = New System.Drawing.Point(344, 48)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.ParentRowsVisible = False
        Me.grdTabelle.PreferredColumnWidth = 100
        Me.grdTabelle.ReadOnly = True
        Me.grdTabelle.RowHeadersVisible = False
        Me.grdTabelle.Size = New System.Drawing.Size(320, 208)
        Me.grdTabelle.TabIndex = 0
        Me.grdTabelle.TabStop = False
        '
        'txtSprache_1
        '
        Me.txtSprache_1.Location = New System.Drawing.Point(8, 46)
        Me.txtSprache_1.Multiline = True
        Me.txtSprache_1.Name = "txtSprache_1"
        Me.txtSprache_1.Size = New System.Drawing.Size(136, 64)
        Me.txtSprache_1.TabIndex = 0
        Me.txtSprache_1.Text = ""
        '
        'txtSprache_2
        '
        Me.txtSprache_2.Location = New System.Drawing.Point(168, 46)
        Me.txtSprache_2.Multiline = True
        Me.txtSprache_2.Name = "txtSprache_2"
        Me.txtSprache_2.Size = New System.Drawing.Size(136, 208)
        Me.txtSprache_2.TabIndex = 3
        Me.txtSprache_2.Text = ""
        '
        'txtStichw_1
        '
        Me.txtStichw_1.Location = New System.Drawing.Point(8, 142)
        Me.txtStichw_1.Multiline = True
        Me.txtStichw_1.Name = "txtStichw_1"
        Me.txtStichw_1.Size = New System.Drawing.Size(136, 112)
        Me.txtStichw_1.TabIndex = 1
        Me.txtStichw_1.Text = ""
        '
        'lblSprache_1
        '
        Me.lblSprache_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSprache_1.Location = New System.Drawing.Point(8, 24)
        Me.lblSprache_1.Name = "lblSprache_1"
        Me.lblSprache_1.Size = New System.Drawing.Size(136, 24)
        Me.lblSprache_1.TabIndex = 4
        Me.lblSprache_1.Text = "lblSprache_1"
        '
        'lblSprache_2
        '
        Me.lblSprache_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSprache_2.Location = New System.Drawing.Point(168, 24)
        Me.lblSprache_2.Name = "lblSprache_2"
        Me.lblSprache_2.Size = New System.Drawing.Size(136, 24)
        Me.lblSprache_2.TabIndex = 5
        Me.lblSprache_2.Text = "lblSprache_2"
        '
        'lblStichw
        '
        Me.lblStichw.Location = New System.Drawing.Point(8, 126)
        Me.lblStichw.Name = "lblStichw"
        Me.lblStichw.Size = New System.Drawing.Size(128, 16)
        Me.lblStichw.TabIndex = 6
        Me.lblStichw.Text = "Stichwörter..."
        '
        'cmdHinzufg
        '
        Me.cmdHinzufg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdHinzufg.Location = New System.Drawing.Point(456, 264)
        Me.cmdHinzufg.Name = "cmdHinzufg"
        Me.cmdHinzufg.Size = New System.Drawing.Size(96, 24)
        Me.cmdHinzufg.TabIndex = 4
        Me.cmdHinzufg.Text = "&Hinzufügen"
        '
        'cmdEntfernen
        '
        Me.cmdEntfernen.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdEntfernen.Location = New System.Drawing.Point(344, 264)
        Me.cmdEntfernen.Name = "cmdEntfernen"
        Me.cmdEntfernen.Size = New System.Drawing.Size(96, 24)
        Me.cmdEntfernen.TabIndex = 5
        Me.cmdEntfernen.Text = "&Entfernen"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdOK.Location = New System.Drawing.Point(568, 264)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 24)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "&OK"
        '
        'lblBeschrAnzEintr
        '
        Me.lblBeschrAnzEintr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeschrAnzEintr.Location = New System.Drawing.Point(8, 304)
        Me.lblBeschrAnzEintr.Name = "lblBeschrAnzEintr"
        Me.lblBeschrAnzEintr.Size = New System.Drawing.Size(120, 16)
        Me.lblBeschrAnzEintr.TabIndex = 7
        Me.lblBeschrAnzEintr.Text = "(Anzahl der Einträge:"
        '
        'lblAnzEintr
        '
        Me.lblAnzEintr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzEintr.Location = New System.Drawing.Point(128, 304)
        Me.lblAnzEintr.Name = "lblAnzEintr"
        Me.lblAnzEintr.Size = New System.Drawing.Size(88, 15)
        Me.lblAnzEintr.TabIndex = 8
        Me.lblAnzEintr.Text = "lblAnzEintr)"
        '
        'cmdSZ
        '
        Me.cmdSZ.BackColor = System.Drawing.Color.Orange
        Me.cmdSZ.Location = New System.Drawing.Point(136, 264)
        Me.cmdSZ.Name = "cmdSZ"
        Me.cmdSZ.Size = New System.Drawing.Size(24, 24)
        Me.cmdSZ.TabIndex = 13
        Me.cmdSZ.TabStop = False
        Me.cmdSZ.Text = "ß"
        '
        'cmdUE
        '
        Me.cmdUE.BackColor = System.Drawing.Color.Orange
        Me.cmdUE.Location = New System.Drawing.Point(104, 264)
        Me.cmdUE.Name = "cmdUE"
        Me.cmdUE.Size = New System.Drawing.Size(24, 24)
        Me.cmdUE.TabIndex = 12
        Me.cmdUE.TabStop = False
        Me.cmdUE.Text = "ü"
        '
        'cmdOE
        '
        Me.cmdOE.BackColor = System.Drawing.Color.Orange
        Me.cmdOE.Location = New System.Drawing.Point(72, 264)
        Me.cmdOE.Name = "cmdOE"
        Me.cmdOE.Size = New System.Drawing.Size(24, 24)
        Me.cmdOE.TabIndex = 11
        Me.cmdOE.TabStop = False
        Me.cmdOE.Text = "ö"
        '
        'cmdAE
        '
        Me.cmdAE.BackColor = System.Drawing.Color.Orange
        Me.cmdAE.Location = New System.Drawing.Point(40, 264)
        Me.cmdAE.Name = "cmdAE"
        Me.cmdAE.Size = New System.Drawing.Size(24, 24)
        Me.cmdAE.TabIndex = 10
        Me.cmdAE.TabStop = False
        Me.cmdAE.Text = "ä"
        '
        'cmdAO
        '
        Me.cmdAO.BackColor = System.Drawing.Color.Orange
        Me.cmdAO.Location = New System.Drawing.Point(8, 264)
        Me.cmdAO.Name = "cmdAO"
        Me.cmdAO.Size = New System.Drawing.Size(24, 24)
        Me.cmdAO.TabIndex = 9
        Me.cmdAO.TabStop = False
        Me.cmdAO.Text = "å"
        '
        'cmdInvert
        '
        Me.cmdInvert.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdInvert.Location = New System.Drawing.Point(344, 296)
        Me.cmdInvert.Name = "cmdInvert"
        Me.cmdInvert.Size = New System.Drawing.Size(96, 24)
        Me.cmdInvert.TabIndex = 14
        Me.cmdInvert.Text = "Invert"
        '
        'frmVerwalten
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(674, 328)
        Me.Controls.Add(Me.cmdInvert)
        Me.Controls.Add(Me.cmdSZ)
        Me.Controls.Add(Me.cmdUE)
        Me.Controls.Add(Me.cmdOE)
        Me.Controls.Add(Me.cmdAE)
        Me.Controls.Add(Me.cmdAO)
        Me.Controls.Add(Me.lblAnzEintr)
        Me.Controls.Add(Me.lblBeschrAnzEintr)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdEntfernen)
        Me.Controls.Add(Me.cmdHinzufg)
        Me.Controls.Add(Me.lblStichw)
        Me.Controls.Add(Me.lblSprache_2)
        Me.Controls.Add(Me.lblSprache_1)
        Me.Controls.Add(Me.txtStichw_1)
        Me.Controls.Add(Me.txtSprache_2)
        Me.Controls.Add(Me.txtSprache_1)
        Me.Controls.Add(Me.grdTabelle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmVerwalten"
        Me.Text = "Wörterbuch anzeigen"
        Me.TopMost = True
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
