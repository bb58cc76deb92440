<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatistik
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
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdLoeschen As System.Windows.Forms.Button
    Friend WithEvents picGrafik As System.Windows.Forms.PictureBox

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatistik))
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdLoeschen = New System.Windows.Forms.Button
        Me.picGrafik = New System.Windows.Forms.PictureBox
        CType(Me.picGrafik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(224, 224)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 24)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        '
        'cmdLoeschen
        '
        Me.cmdLoeschen.Location = New System.Drawing.Point(120, 224)
        Me.cmdLoeschen.Name = "cmdLoeschen"
        Me.cmdLoeschen.Size = New System.Drawing.Size(96, 24)
        Me.cmdLoeschen.TabIndex = 1
        Me.cmdLoeschen.Text = "Statistik löschen"
        '
        'picGrafik
        '
        Me.picGrafik.BackColor = System.Drawing.Color.White
        Me.picGrafik.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGrafik.Location = New System.Drawing.Point(8, 8)
        Me.picGrafik.Name = "picGrafik"
        Me.picGrafik.Size = New System.Drawing.Size(312, 208)
        Me.picGrafik.TabIndex = 2
        Me.picGrafik.TabStop = False
        '
        'frmStatistik
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(330, 256)
        Me.Controls.Add(Me.picGrafik)
        Me.Controls.Add(Me.cmdLoeschen)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmStatistik"
        Me.Text = "Statistik"
        Me.TopMost = True
        CType(Me.picGrafik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
