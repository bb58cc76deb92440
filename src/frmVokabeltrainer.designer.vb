<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVokabeltrainer
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuDatei As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBeenden As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExtras As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStatistik As System.Windows.Forms.MenuItem
    Friend WithEvents lblSuchbegriff As System.Windows.Forms.Label
    Friend WithEvents grpAntwort As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAbbrechen As System.Windows.Forms.Button
    Friend WithEvents lblRichtig As System.Windows.Forms.Label
    Friend WithEvents lblFalsch As System.Windows.Forms.Label
    Friend WithEvents lblRichtigAnz As System.Windows.Forms.Label
    Friend WithEvents lblFalschAnz As System.Windows.Forms.Label
    Friend WithEvents rdbAntwort_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAntwort_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAntwort_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAntwort_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAntwort_5 As System.Windows.Forms.RadioButton
    ' HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    ' Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    ' Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVokabeltrainer))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuDatei = New System.Windows.Forms.MenuItem
        Me.mnuBeenden = New System.Windows.Forms.MenuItem
        Me.mnuExtras = New System.Windows.Forms.MenuItem
        Me.mnuStatistik = New System.Windows.Forms.MenuItem
        Me.lblSuchbegriff = New System.Windows.Forms.Label
        Me.grpAntwort = New System.Windows.Forms.GroupBox
        Me.rdbAntwort_5 = New System.Windows.Forms.RadioButton
        Me.rdbAntwort_4 = New System.Windows.Forms.RadioButton
        Me.rdbAntwort_3 = New System.Windows.Forms.RadioButton
        Me.rdbAntwort_2 = New System.Windows.Forms.RadioButton
        Me.rdbAntwort_1 = New System.Windows.Forms.RadioButton
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdAbbrechen = New System.Windows.Forms.Button
        Me.lblRichtig = New System.Windows.Forms.Label
        Me.lblFalsch = New System.Windows.Forms.Label
        Me.lblRichtigAnz = New System.Windows.Forms.Label
        Me.lblFalschAnz = New System.Windows.Forms.Label
        Me.grpAntwort.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDatei, Me.mnuExtras})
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
        Me.mnuExtras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuStatistik})
        Me.mnuExtras.Text = "Extras"
        '
        'mnuStatistik
        '
        Me.mnuStatistik.Index = 0
        Me.mnuStatistik.Text = "Statistik"
        '
        'lblSuchbegriff
        '
        Me.lblSuchbegriff.BackColor = System.Drawing.Color.White
        Me.lblSuchbegriff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSuchbegriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuchbegriff.Location = New System.Drawing.Point(8, 8)
        Me.lblSuchbegriff.Name = "lblSuchbegriff"
        Me.lblSuchbegriff.Size = New System.Drawing.Size(224, 24)
        Me.lblSuchbegriff.TabIndex = 0
        Me.lblSuchbegriff.Text = "Suchbegriff"
        Me.lblSuchbegriff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpAntwort
        '
        Me.grpAntwort.Controls.Add(Me.rdbAntwort_5)
        Me.grpAntwort.Controls.Add(Me.rdbAntwort_4)
        Me.grpAntwort.Controls.Add(Me.rdbAntwort_3)
        Me.grpAntwort.Controls.Add(Me.rdbAntwort_2)
        Me.grpAntwort.Controls.Add(Me.rdbAntwort_1)
        Me.grpAntwort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAntwort.Location = New System.Drawing.Point(8, 48)
        Me.grpAntwort.Name = "grpAntwort"
        Me.grpAntwort.Size = New System.Drawing.Size(224, 224)
        Me.grpAntwort.TabIndex = 1
        Me.grpAntwort.TabStop = False
        Me.grpAntwort.Text = "Bitte Antwort wählen..."
        '
        'rdbAntwort_5
        '
        Me.rdbAntwort_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAntwort_5.Location = New System.Drawing.Point(16, 184)
        Me.rdbAntwort_5.Name = "rdbAntwort_5"
        Me.rdbAntwort_5.Size = New System.Drawing.Size(192, 32)
        Me.rdbAntwort_5.TabIndex = 4
        Me.rdbAntwort_5.Text = "Antwort 5"
        '
        'rdbAntwort_4
        '
        Me.rdbAntwort_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAntwort_4.Location = New System.Drawing.Point(16, 144)
        Me.rdbAntwort_4.Name = "rdbAntwort_4"
        Me.rdbAntwort_4.Size = New System.Drawing.Size(192, 32)
        Me.rdbAntwort_4.TabIndex = 3
        Me.rdbAntwort_4.Text = "Antwort 4"
        '
        'rdbAntwort_3
        '
        Me.rdbAntwort_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAntwort_3.Location = New System.Drawing.Point(16, 104)
        Me.rdbAntwort_3.Name = "rdbAntwort_3"
        Me.rdbAntwort_3.Size = New System.Drawing.Size(192, 32)
        Me.rdbAntwort_3.TabIndex = 2
        Me.rdbAntwort_3.Text = "Antwort 3"
        '
        'rdbAntwort_2
        '
        Me.rdbAntwort_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAntwort_2.Location = New System.Drawing.Point(16, 64)
        Me.rdbAntwort_2.Name = "rdbAntwort_2"
        Me.rdbAntwort_2.Size = New System.Drawing.Size(192, 32)
        Me.rdbAntwort_2.TabIndex = 1
        Me.rdbAntwort_2.Text = "Antwort 2"
        '
        'rdbAntwort_1
        '
        Me.rdbAntwort_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbAntwort_1.Location = New System.Drawing.Point(16, 24)
        Me.rdbAntwort_1.Name = "rdbAntwort_1"
        Me.rdbAntwort_1.Size = New System.Drawing.Size(192, 32)
        Me.rdbAntwort_1.TabIndex = 0
        Me.rdbAntwort_1.Text = "Antwort 1"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(152, 320)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 24)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(72, 320)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(75, 24)
        Me.cmdAbbrechen.TabIndex = 3
        Me.cmdAbbrechen.Text = "Abbrechen"
        '
        'lblRichtig
        '
        Me.lblRichtig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRichtig.Location = New System.Drawing.Point(8, 280)
        Me.lblRichtig.Name = "lblRichtig"
        Me.lblRichtig.Size = New System.Drawing.Size(64, 16)
        Me.lblRichtig.TabIndex = 4
        Me.lblRichtig.Text = "Richtig:"
        '
        'lblFalsch
        '
        Me.lblFalsch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFalsch.Location = New System.Drawing.Point(8, 296)
        Me.lblFalsch.Name = "lblFalsch"
        Me.lblFalsch.Size = New System.Drawing.Size(64, 16)
        Me.lblFalsch.TabIndex = 5
        Me.lblFalsch.Text = "Falsch:"
        '
        'lblRichtigAnz
        '
        Me.lblRichtigAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRichtigAnz.Location = New System.Drawing.Point(80, 280)
        Me.lblRichtigAnz.Name = "lblRichtigAnz"
        Me.lblRichtigAnz.Size = New System.Drawing.Size(40, 17)
        Me.lblRichtigAnz.TabIndex = 6
        Me.lblRichtigAnz.Text = "0"
        '
        'lblFalschAnz
        '
        Me.lblFalschAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFalschAnz.Location = New System.Drawing.Point(80, 296)
        Me.lblFalschAnz.Name = "lblFalschAnz"
        Me.lblFalschAnz.Size = New System.Drawing.Size(40, 17)
        Me.lblFalschAnz.TabIndex = 7
        Me.lblFalschAnz.Text = "0"
        '
        'frmVokabeltrainer
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(242, 355)
        Me.Controls.Add(Me.lblFalschAnz)
        Me.Controls.Add(Me.lblRichtigAnz)
        Me.Controls.Add(Me.lblFalsch)
        Me.Controls.Add(Me.lblRichtig)
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.grpAntwort)
        Me.Controls.Add(Me.lblSuchbegriff)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmVokabeltrainer"
        Me.Text = "Vokabeltrainer"
        Me.TopMost = True
        Me.grpAntwort.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
