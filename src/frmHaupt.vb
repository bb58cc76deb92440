' Main window of a Swedish–German lookup tool. Load runs the setup routines in a fixed order and
' then lays out the form, and Closed calls Write_Options. A search goes through Suche_Begriff and
' shows columns 0 and 2 of the matched ViewWB row. SuchIndex is shared by the search button, the
' text box and the radio buttons, so pressing search again passes a later start position. The
' Imports line lets the bare Start calls open help pages and web pages through Process.Start.
Imports System.Diagnostics.Process

Public Class frmHaupt

#Region " Other Form Events "
    Private Sub frmHaupt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Form As New frmAdvertise

        ' Read_Options must come before Read_WB and Fenster_Einstellen, because both read values
        ' from Optionen.
        Create_Ordner()
        Read_Options()
        Read_WB(Optionen.Woerterb)
        ' Fenster_Einstellen sets a radio button's Checked state, which can raise
        ' rdbSchweDe_CheckedChanged and call Read_WB a second time.
        Fenster_Einstellen()

        If Optionen.VollVersion = False Then

            ' The dialog is modal and Load runs before the form is first displayed, so in the
            ' restricted version this dialog appears before the main window.
            Form.ShowDialog()

        End If

    End Sub

    Private Sub frmHaupt_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Write_Options runs only after the main form has closed. It is the counterpart to
        ' Read_Options in Load.
        Write_Options()

    End Sub

#End Region

#Region " Menü Events "

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click
        Me.Close()
    End Sub


#Region " Menü: Extras "
    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click

        Dim Form As New frmInfo
        Form.ShowDialog()

    End Sub

    Private Sub mnuOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionen.Click

        Dim Form As New frmOptionen

        Form.ShowDialog()

        ' The options dialog may change the language or the special-character setting, so captions
        ' and layout are applied again once it closes.
        Fenster_Einstellen()

    End Sub

    Private Sub mnuHinzuf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHinzuf.Click

        Dim Form As New frmVerwalten
        Form.ShowDialog()

    End Sub

    Private Sub mnuVokabeltrainer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVokabeltrainer.Click

        Dim Form As New frmVokabeltrainer
        Dim Advertise As New frmAdvertise_VokabelTrain

        ' In the restricted version the ad dialog appears on every launch and AnzVokabelTr works
        ' as a launch allowance. For example, starting at 2, the trainer opens twice and is then
        ' refused at 0, while the ad still shows.
        If Optionen.VollVersion = False Then

            Advertise.ShowDialog()
            If Optionen.AnzVokabelTr <= 0 Then Exit Sub
            Optionen.AnzVokabelTr = Optionen.AnzVokabelTr - 1

        End If

        Form.ShowDialog()

    End Sub

    Private Sub mnuGrammatik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGrammatik.Click

        ' Start resolves relative paths against the process's current working directory, not the
        ' executable's folder.
        Start("Source\Hilfe\grammatik\index.html")

    End Sub

    Private Sub mnuVollvers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVollvers.Click

        Start("Source\Hilfe\vollvers.html")

    End Sub

    Private Sub mnuReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReg.Click

        Start("http://www.dictionary-vendor.example/php/registr_wb.html")

    End Sub

#End Region


#Region " Menü: Hilfe "
    Private Sub mnuHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfe.Click

        Start("Source\Hilfe\index.html")

    End Sub

#End Region

#End Region

#Region " Control Events "

    Private Sub cmdAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAO.Click

        Symbol_Einfuegen("å")

    End Sub

    Private Sub cmdAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAE.Click

        Symbol_Einfuegen("ä")

    End Sub

    Private Sub cmdOE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOE.Click

        Symbol_Einfuegen("ö")

    End Sub


    Private Sub cmdUE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUE.Click

        Symbol_Einfuegen("ü")

    End Sub

    Private Sub cmdSZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSZ.Click

        Symbol_Einfuegen("ß")

    End Sub

#Region " Suchen "

Private Sub cmdSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuche.Click

        Dim PosFound As Boolean = False

        ' An empty search text, "*" or "**" skips the search, so PosFound stays False and the
        ' no-result branch runs.
        If txtSuche.Text <> "" And txtSuche.Text <> "*" And txtSuche.Text <> "**" Then

            ' PosFound can only become True through this call, and SuchIndex is read afterwards as
            ' the row to display.
            Call Suche_Begriff(txtSuche.Text, SuchIndex, PosFound)

        End If
        If PosFound = True Then

            ' Column 0 holds the first language of the row and column 2 the second.
            lblSprache_1.Text = ViewWB.Item(SuchIndex).Item(0)
            lblSprache_2.Text = ViewWB.Item(SuchIndex).Item(2)

            If Optionen.Sprache = "schwedisch" Then

                cmdSuche.Text = "Vidare"

            Else

                cmdSuche.Text = "Weiter"

            End If

            ' The caption changes to "continue", and the next press passes one past the row shown.
            ' For example, after showing row 5 the next search is called with 6.
            SuchIndex = SuchIndex + 1

        Else

            If Optionen.Sprache = "schwedisch" Then

                cmdSuche.Text = "Sök"
                lblSprache_1.Text = "Inget resultat"
                lblSprache_2.Text = "Inget resultat"

            Else

                cmdSuche.Text = "Suchen"
                lblSprache_1.Text = "kein Ergebnis"
                lblSprache_2.Text = "kein Ergebnis"

            End If

            ' Resetting to 0 makes the next press start from the beginning again.
            SuchIndex = 0

        End If

        ' The whole text is selected, so typing immediately replaces the query.
        txtSuche.Focus()
        txtSuche.SelectionStart = 0
        txtSuche.SelectionLength = Len(txtSuche.Text)

    End Sub

#End Region

    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click

        Start("http://www.dictionary-vendor.example")

    End Sub

    Private Sub txtSuche_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSuche.KeyPress

        ' Enter (character 13) runs the same search as the button, so repeated Enter presses also
        ' step onward.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then

            Call cmdSuche_Click(sender, e)

        End If

    End Sub

    Private Sub txtSuche_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuche.TextChanged

        ' Any edit, including one made by Symbol_Einfuegen, restarts the search at row 0 and
        ' restores the plain search caption.
        SuchIndex = 0
        If Optionen.Sprache = "schwedisch" Then

            cmdSuche.Text = "Sök"

        Else

            cmdSuche.Text = "Suchen"

        End If

    End Sub

    ''' <summary>
    ''' This handler runs both when the button becomes checked and when it becomes unchecked. Either
    ''' way it sets Woerterb to match the current state and reloads.
    ''' </summary>
    Private Sub rdbSchweDe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSchweDe.CheckedChanged

        If rdbSchweDe.Checked = True Then

            Optionen.Woerterb = "Se_De"

        Else

            Optionen.Woerterb = "De_Se"

        End If

        WordCounter = 0
        Read_WB(Optionen.Woerterb)

    End Sub

    Private Sub picLogo_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.MouseHover

        picLogo.Cursor = Cursors.Hand

    End Sub

#End Region

#Region " Sub && Function "

    Public Sub Fenster_Einstellen()

        ' This also resets cmdSuche to its plain search caption.
        Call Sprache_Einstellen_Haupt()

        If Optionen.Woerterb = "Se_De" Then

            rdbSchweDe.Checked = True

        Else

            rdbDeSchwe.Checked = True

        End If


        ' Showing the special-character buttons moves the separator and the result labels down 32
        ' pixels and makes the form 32 pixels taller (296 instead of 264).
        If Optionen.AnzeigeSonderz = True Then

            cmdAO.Visible = True
            cmdAE.Visible = True
            cmdOE.Visible = True
            cmdUE.Visible = True
            cmdSZ.Visible = True

            lblTrenn.Top = 152

            lblSprache_1.Top = 160
            lblSprache_2.Top = 160

            Me.Height = 296

        Else

            cmdAO.Visible = False
            cmdAE.Visible = False
            cmdOE.Visible = False
            cmdUE.Visible = False
            cmdSZ.Visible = False

            lblTrenn.Top = 120

            lblSprache_1.Top = 128
            lblSprache_2.Top = 128

            Me.Height = 264

        End If


    End Sub

    ''' <summary>
    ''' The symbol is inserted at the caret, and any selected text is kept rather than replaced. For
    ''' example, "Kse" with the caret at 1 and "ä" gives "Käse" with the caret at 2.
    ''' </summary>
    Public Sub Symbol_Einfuegen(ByVal Symbol As String)

        Dim Sel_1 As String
        Dim Sel_2 As String

        Sel_1 = txtSuche.Text.Substring(0, txtSuche.SelectionStart)
        Sel_1 = Sel_1 & Symbol
        Sel_2 = txtSuche.Text.Substring(txtSuche.SelectionStart, Microsoft.VisualBasic.Len(txtSuche.Text) - txtSuche.SelectionStart)

        ' Assigning Text raises TextChanged, which resets SuchIndex.
        txtSuche.Text = Sel_1 & Sel_2

        txtSuche.Focus()
        txtSuche.SelectionStart = Len(Sel_1)
        txtSuche.SelectionLength = 0

    End Sub

    Public Sub Sprache_Einstellen_Haupt()

        ' Only the exact value "schwedisch" selects Swedish captions. Any other value falls
        ' through to German.
        If Optionen.Sprache = "schwedisch" Then

            mnuDatei.Text = "Arkiv"
            mnuBeenden.Text = "Avsluta"
            mnuExtras.Text = "Verktyg"
            mnuOptionen.Text = "Alternativ..."

            ' MasterVersion decides whether this menu entry is captioned for editing words or only
            ' for viewing the dictionary.
            If MasterVersion = True Then mnuHinzuf.Text = "Tillägga / radera ord..." Else mnuHinzuf.Text = "Visa Ordboken..."
            mnuVokabeltrainer.Text = "Vokabulärtrainare"
            mnuGrammatik.Text = "Grammatik"
            mnuVollvers.Text = "Köp fullversion (3,79 €)"
            mnuReg.Text = "Registrera (via Internet)"
            mnuInfo.Text = "Info..."
            mnuHilfe.Text = "Hjälp"
            cmdSuche.Text = "Sök"
            grpAuswahl.Text = "Urval"
            rdbSchweDe.Text = "Svenska-Tyska"
            rdbDeSchwe.Text = "Tyska-Svenska"

        Else

            mnuDatei.Text = "Datei"
            mnuBeenden.Text = "Beenden"
            mnuExtras.Text = "Extras"
            mnuOptionen.Text = "Optionen"

            If MasterVersion = True Then mnuHinzuf.Text = "Wort hinzufügen / entfernen" Else mnuHinzuf.Text = "Wörterbuch anzeigen"
            mnuVokabeltrainer.Text = "Vokabeltrainer"
            mnuGrammatik.Text = "Grammatik"
            mnuVollvers.Text = "Vollversion kaufen (3,79 €)"
            mnuReg.Text = "Registrieren (via Internet)"
            mnuInfo.Text = "Info..."
            mnuHilfe.Text = "Hilfe"
            cmdSuche.Text = "Suchen"
            grpAuswahl.Text = "Auswahl"
            rdbSchweDe.Text = "Schwedisch-Deutsch"
            rdbDeSchwe.Text = "Deutsch-Schwedisch"

        End If


    End Sub

#End Region

End Class
