<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionen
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
    Friend WithEvents chkSonderz As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents grpSprache As System.Windows.Forms.GroupBox
    Friend WithEvents rdbDeutsch As System.Windows.Forms.RadioButton
    Friend WithEvents chkGrossKlein As System.Windows.Forms.CheckBox
    Friend WithEvents rdbSchwed As System.Windows.Forms.RadioButton

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptionen))
        Me.chkSonderz = New System.Windows.Forms.CheckBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.grpSprache = New System.Windows.Forms.GroupBox
        Me.rdbSchwed = New System.Windows.Forms.RadioButton
        Me.rdbDeutsch = New System.Windows.Forms.RadioButton
        Me.chkGrossKlein = New System.Windows.Forms.CheckBox
        Me.grpSprache.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkSonderz
        '
        Me.chkSonderz.Location = New System.Drawing.Point(16, 16)
        Me.chkSonderz.Name = "chkSonderz"
        Me.chkSonderz.Size = New System.Drawing.Size(176, 32)
        Me.chkSonderz.TabIndex = 0
        Me.chkSonderz.Text = "Sonderzeichen anzeigen"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(117, 189)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(88, 24)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        '
        'grpSprache
        '
        Me.grpSprache.Controls.Add(Me.rdbSchwed)
        Me.grpSprache.Controls.Add(Me.rdbDeutsch)
        Me.grpSprache.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSprache.Location = New System.Drawing.Point(16, 96)
        Me.grpSprache.Name = "grpSprache"
        Me.grpSprache.Size = New System.Drawing.Size(190, 80)
        Me.grpSprache.TabIndex = 2
        Me.grpSprache.TabStop = False
        Me.grpSprache.Text = "Sprache"
        '
        'rdbSchwed
        '
        Me.rdbSchwed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbSchwed.Location = New System.Drawing.Point(16, 48)
        Me.rdbSchwed.Name = "rdbSchwed"
        Me.rdbSchwed.Size = New System.Drawing.Size(144, 16)
        Me.rdbSchwed.TabIndex = 1
        Me.rdbSchwed.Text = "schwedisch"
        '
        'rdbDeutsch
        '
        Me.rdbDeutsch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbDeutsch.Location = New System.Drawing.Point(16, 24)
        Me.rdbDeutsch.Name = "rdbDeutsch"
        Me.rdbDeutsch.Size = New System.Drawing.Size(144, 16)
        Me.rdbDeutsch.TabIndex = 0
        Me.rdbDeutsch.Text = "deutsch"
        '
        'chkGrossKlein
        '
        Me.chkGrossKlein.Location = New System.Drawing.Point(16, 54)
        Me.chkGrossKlein.Name = "chkGrossKlein"
        Me.chkGrossKlein.Size = New System.Drawing.Size(190, 32)
        Me.chkGrossKlein.TabIndex = 3
        Me.chkGrossKlein.Text = "Groß- / Kleinschreibung beachten"
        '
        'frmOptionen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(217, 225)
        Me.Controls.Add(Me.chkGrossKlein)
        Me.Controls.Add(Me.grpSprache)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkSonderz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOptionen"
        Me.Text = "Optionen"
        Me.TopMost = True
        Me.grpSprache.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
