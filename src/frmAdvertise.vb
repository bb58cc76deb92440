' Shows a trial-version prompt that offers to buy the full version or keep using the trial, and
' accepts an unlock code. On load, the buy and continue labels are put on the two buttons in
' random order. The tab order is then set so the continue button comes first. The click handlers
' pick their action by comparing the current button text, so each label string must match exactly.
' Entering one of three fixed codes sets Optionen.VollVersion and closes the form. Pressing Enter
' in the code box runs the same check.
#Region " Imports "

Imports Microsoft.VisualBasic

#End Region

Public Class frmAdvertise

#Region " Form Event Handlers "

    Private Sub frmAdvertise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Zufällige Textzuweisung zu den Schaltflächen, damit das Ziel anderer evtl. für den Nutzer
        ' nicht so erkennbar ist
        
        Randomize()
        ' Rnd returns a value in [0,1), so 2*Rnd()+1 lies in [1,3) and Int yields 1 or 2; for
        ' example, Rnd 0.7 gives 2.4, which becomes 2.
        Dim intRand As Integer = Int(2 * Rnd() + 1)
        
        If intRand = 1 Then
            cmdAdvert1.Text = "Vollversion kaufen (3,79 €)"
            cmdAdvert2.Text = "Testversion weiternutzen"
        Else
            cmdAdvert1.Text = "Testversion weiternutzen"
            cmdAdvert2.Text = "Vollversion kaufen (3,79 €)"
        End If

        ' Zuweisung der Tabulatorenreihenfolge
        If cmdAdvert1.Text = "Testversion weiternutzen" Then
            ' Whichever side the continue label landed on, that button gets TabIndex 0.
            cmdAdvert1.TabIndex = 0
            cmdAdvert2.TabIndex = 1
        Else
            cmdAdvert2.TabIndex = 0
            cmdAdvert1.TabIndex = 1
        End If

    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub cmdAdvert1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvert1.Click

        ' The action follows the label rather than the button because labels swap at random. The
        ' form closes in both branches.
        If cmdAdvert1.Text = "Vollversion kaufen (3,79 €)" Then
            ' The relative path depends on the current working directory.
            Diagnostics.Process.Start("Source\Hilfe\vollvers.html")
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub

    Private Sub cmdAdvert2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvert2.Click

        If cmdAdvert2.Text = "Vollversion kaufen (3,79 €)" Then
            Diagnostics.Process.Start("Source\Hilfe\vollvers.html")
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub

    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click

        Diagnostics.Process.Start("Source\Hilfe\index.html")
        Me.Close()

    End Sub

    Private Sub picLogo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.MouseHover

        picLogo.Cursor = Cursors.Hand

    End Sub

    Private Sub cmdAnmeldung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnmeldung.Click

        Dim strPwort1 As String
        Dim strPwort2 As String
        Dim strPwort3 As String

        strPwort1 = "ads3hgt89kmlw1q"
        strPwort2 = "gh4as8fgj83khws"
        strPwort3 = "uth2r4bz89ldk45"

        ' Wenn der Nutzer eins der Passwörter eingibt, wird die Vollversion freigeschaltet
        If txtAnmeldung.Text = strPwort1 Or txtAnmeldung.Text = strPwort2 Or txtAnmeldung.Text = strPwort3 Then
            ' Optionen holds the full-version flag read elsewhere; the form closes only on a
            ' match.
            Optionen.VollVersion = True
            Me.Close()
        Else
            MsgBox("Der von Ihnen eingegebene Code ist nicht richtig. Bitte überprüfen Sie Ihre Eingabe!", MsgBoxStyle.OkOnly, "Wörterbuch Schwedisch-Deutsch 2.1")
        End If

    End Sub

    Private Sub txtAnmeldung_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnmeldung.KeyPress

        ' Chr(13) is Enter, and the click handler ignores its arguments, so passing the key event
        ' through works.
        If e.KeyChar = Chr(13) Then
            cmdAnmeldung_Click(sender, e)
        End If

    End Sub

#End Region


End Class
