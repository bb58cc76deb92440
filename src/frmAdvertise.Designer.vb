<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvertise
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvertise))
        Me.cmdAdvert1 = New System.Windows.Forms.Button
        Me.cmdAdvert2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAnmeldung = New System.Windows.Forms.TextBox
        Me.cmdAnmeldung = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAdvert1
        '
        Me.cmdAdvert1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAdvert1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvert1.Location = New System.Drawing.Point(16, 312)
        Me.cmdAdvert1.Name = "cmdAdvert1"
        Me.cmdAdvert1.Size = New System.Drawing.Size(176, 56)
        Me.cmdAdvert1.TabIndex = 0
        Me.cmdAdvert1.Text = "cmdAdvert1"
        Me.cmdAdvert1.UseVisualStyleBackColor = False
        '
        'cmdAdvert2
        '
        Me.cmdAdvert2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAdvert2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvert2.Location = New System.Drawing.Point(232, 312)
        Me.cmdAdvert2.Name = "cmdAdvert2"
        Me.cmdAdvert2.Size = New System.Drawing.Size(176, 56)
        Me.cmdAdvert2.TabIndex = 1
        Me.cmdAdvert2.Text = "cmdAdvert2"
        Me.cmdAdvert2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(392, 40)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sie sind Benutzer der Testversion dieser Software. Diese können Sie auch weiterhin kostenlos und unbegrenzt nutzen..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 80)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 400)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Anmeldung der Vollversion:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(16, 384)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(392, 1)
        Me.Label6.TabIndex = 9
        '
        'txtAnmeldung
        '
        Me.txtAnmeldung.Location = New System.Drawing.Point(16, 424)
        Me.txtAnmeldung.Name = "txtAnmeldung"
        Me.txtAnmeldung.Size = New System.Drawing.Size(224, 20)
        Me.txtAnmeldung.TabIndex = 10
        '
        'cmdAnmeldung
        '
        Me.cmdAnmeldung.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdAnmeldung.Location = New System.Drawing.Point(304, 424)
        Me.cmdAnmeldung.Name = "cmdAnmeldung"
        Me.cmdAnmeldung.Size = New System.Drawing.Size(104, 24)
        Me.cmdAnmeldung.TabIndex = 11
        Me.cmdAnmeldung.Text = "Anmeldung"
        Me.cmdAnmeldung.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(391, 64)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Durch den Kauf der Vollversion werden Sie auch automatisch kostenlos über Neuerungen und Updates auf dem Laufenden gehalten (d.h. der Wortschatz des Wörterbuches wird ständig erweitert)..."
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(16, 8)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(392, 72)
        Me.picLogo.TabIndex = 13
        Me.picLogo.TabStop = False
        '
        'frmAdvertise
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(426, 456)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdAnmeldung)
        Me.Controls.Add(Me.txtAnmeldung)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdAdvert2)
        Me.Controls.Add(Me.cmdAdvert1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAdvertise"
        Me.Text = "Wörterbuch Schwedisch-Deutsch 4.1"
        Me.TopMost = True
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdAdvert1 As System.Windows.Forms.Button
    Friend WithEvents cmdAdvert2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdAnmeldung As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents txtAnmeldung As System.Windows.Forms.TextBox
End Class
