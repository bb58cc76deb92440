''' <summary>
''' xUnit tests that drive the main window from outside through the helpers in Programm, the way a
''' user would: each test starts the program in a fresh folder, acts through clicks, Enter presses
''' and property changes run on the UI thread, and reads results back the same way. The helpers keep
''' the current folder and UI thread in shared module state, so tests run one at a time. The
''' expected words and the count of 39 entries come from the dictionary files copied from Source.
''' </summary>
Public Class HauptfensterTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Aufraeumen closes the remaining windows until the UI thread ends, for at most 20
        ' seconds. It then deletes the test folder and clears Ordner, so the next test's Starten
        ' prepares a new copy.
        Aufraeumen()
    End Sub

    ''' <summary>
    ''' Returns both result labels joined with " | ", so one assert checks both sides. For example,
    ''' "bil" gives "bil; -en, -ar | Auto, das".
    ''' </summary>
    Private Function Suchen(ByVal Haupt As frmHaupt, ByVal Begriff As String) As String
        Ausfuehren(Sub() Haupt.txtSuche.Text = Begriff)
        Klicken(Haupt.cmdSuche)
        Return Lesen(Function() Haupt.lblSprache_1.Text & " | " & Haupt.lblSprache_2.Text)
    End Function

    <Fact>
    Public Sub Start_und_Suche_zeigen_Wort_und_Uebersetzung()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Assert.Equal("bil; -en, -ar | Auto, das", Suchen(Haupt, "bil"))
    End Sub

    <Fact>
    Public Sub Enter_im_Suchfeld_sucht()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Ausfuehren(Sub() Haupt.txtSuche.Text = "stolta")
        ' The Enter key arrives through OnKeyPress with character 13. The expected "stolt" shows
        ' that a form other than the headword finds the entry.
        Enter_Druecken(Haupt.txtSuche)

        Assert.Equal("stolt", Lesen(Function() Haupt.lblSprache_1.Text))
        Assert.Equal("stolz", Lesen(Function() Haupt.lblSprache_2.Text))
    End Sub

    <Fact>
    Public Sub Weiter_geht_zum_naechsten_Treffer_und_nach_dem_letzten_von_vorn()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        ' "sko*" matches more than one entry. After the first hit the search button reads
        ' "Weiter", and each further click shows the next hit.
        Assert.Equal("skog; -en, -ar | Wald, der", Suchen(Haupt, "sko*"))
        Assert.Equal("Weiter", Lesen(Function() Haupt.cmdSuche.Text))
        Klicken(Haupt.cmdSuche)
        Assert.Equal("skola; -n, -or", Lesen(Function() Haupt.lblSprache_1.Text))
        Klicken(Haupt.cmdSuche)
        ' After the last hit, one click shows "kein Ergebnis", and the click after that starts
        ' again at skog.
        Assert.Equal("kein Ergebnis", Lesen(Function() Haupt.lblSprache_1.Text))
        Klicken(Haupt.cmdSuche)
        Assert.Equal("skog; -en, -ar", Lesen(Function() Haupt.lblSprache_1.Text))
    End Sub

    <Fact>
    Public Sub Leeres_Feld_Stern_und_Fehlwort_geben_kein_Ergebnis()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        ' An empty text, "*" and "**" give no search term, and "flygplan" has no entry, so all
        ' four show "kein Ergebnis" on both sides.
        For Each Begriff As String In New String() {"", "*", "**", "flygplan"}
            Assert.Equal("kein Ergebnis | kein Ergebnis", Suchen(Haupt, Begriff))
        Next
    End Sub

    <Fact>
    Public Sub Platzhalter_finden_Anfang_Ende_und_Teil()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        ' A trailing star matches the start, a leading star the end, and stars on both sides a
        ' part of the word. "*jkar" finds pojke through a form ending in "jkar", not through its
        ' headword.
        Assert.Equal("gammal | alt", Suchen(Haupt, "gamm*"))
        Assert.Equal("pojke; -n, -ar | Junge, der", Suchen(Haupt, "*jkar"))
        Assert.Equal("husdjur; -et, = | Haustier, das", Suchen(Haupt, "*sdju*"))
    End Sub

    <Fact>
    Public Sub Gross_und_Kleinschreibung_zaehlt_nur_mit_Option()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        ' Without the option, "HUS" finds hus. After chkGrossKlein is checked, every spelling with
        ' capitals fails in each wildcard form, while lowercase "hus" still finds the entry.
        Assert.Equal("hus; -et, = | Haus, das", Suchen(Haupt, "HUS"))
        Optionen_Setzen(Sub(o) o.chkGrossKlein.Checked = True)
        For Each Begriff As String In New String() {"HUS", "HU*", "*US", "*U*"}
            Assert.Equal("kein Ergebnis | kein Ergebnis", Suchen(Haupt, Begriff))
        Next
        Assert.Equal("hus; -et, = | Haus, das", Suchen(Haupt, "hus"))
    End Sub

    ''' <summary>
    ''' Klicken returns as soon as the modal options dialog is running, so Warten can fetch it. The
    ''' final Warten waits until the main window is topmost again, so later reads reach it and not
    ''' the closing dialog.
    ''' </summary>
    Private Sub Optionen_Setzen(ByVal Aenderung As Action(Of frmOptionen))
        Dim Haupt As frmHaupt = Warten(Of frmHaupt)()
        Klicken(Haupt.mnuOptionen)
        Dim Dialog As frmOptionen = Warten(Of frmOptionen)()
        Ausfuehren(Sub() Aenderung(Dialog))
        Klicken(Dialog.cmdOK)
        Warten(Of frmHaupt)()
    End Sub

    <Fact>
    Public Sub Richtung_laedt_das_andere_Woerterbuch()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        ' Each direction button sets Optionen.Woerterb and loads the matching dictionary. In
        ' German to Swedish, "Häuser" finds "Haus, das", and switching back gives the 39 Swedish
        ' entries again.
        Klicken(Haupt.rdbDeSchwe)
        Assert.Equal("De_Se", Optionen.Woerterb)
        Assert.Equal("Haus, das | hus; -et, =", Suchen(Haupt, "Häuser"))
        Klicken(Haupt.rdbSchweDe)
        Assert.Equal("Se_De", Optionen.Woerterb)
        Assert.Equal(39, WordCounter)
        Assert.Equal("hus; -et, = | Haus, das", Suchen(Haupt, "huset"))
    End Sub

    <Fact>
    Public Sub Buchstaben_werden_an_der_Einfuegemarke_eingefuegt()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        Dim Knoepfe As Button() = {Haupt.cmdAO, Haupt.cmdAE, Haupt.cmdOE, Haupt.cmdUE, Haupt.cmdSZ}

        For Each Knopf As Button In Knoepfe
            Ausfuehren(Sub()
                           Haupt.txtSuche.Text = "xy"
                           ' This puts the caret between x and y. Each letter button must insert
                           ' its own Text there and move the caret behind it, to position 2.
                           Haupt.txtSuche.SelectionStart = 1
                       End Sub)
            Klicken(Knopf)
            Assert.Equal("x" & Knopf.Text & "y", Lesen(Function() Haupt.txtSuche.Text))
            Assert.Equal(2, Lesen(Function() Haupt.txtSuche.SelectionStart))
        Next
    End Sub

    <Fact>
    Public Sub Optionen_wirken_sofort_und_gelten_nach_Neustart()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        ' The height is read first so it can be compared after the letter buttons are hidden.
        Dim Hoehe As Integer = Lesen(Function() Haupt.Height)

        Optionen_Setzen(Sub(o)
                            ' Clearing chkSonderz hides the letter buttons and shrinks the window.
                            ' rdbSchwed switches the captions to Swedish, for example "Sök" and
                            ' "Arkiv".
                            o.chkSonderz.Checked = False
                            o.rdbSchwed.Checked = True
                        End Sub)
        Assert.False(Lesen(Function() Haupt.cmdAO.Visible))
        Assert.True(Lesen(Function() Haupt.Height) < Hoehe)
        Assert.Equal("Sök", Lesen(Function() Haupt.cmdSuche.Text))
        Assert.Equal("Arkiv", Haupt.mnuDatei.Text)

        Klicken(Haupt.mnuBeenden)
        Assert.True(Beendet())
        ' Aufraeumen has not run, so Ordner is still set and Starten reuses the same folder. The
        ' restart therefore reads the Optionen.txt written on exit.
        Haupt = Starten_Hauptfenster()

        Assert.False(Lesen(Function() Haupt.cmdAO.Visible))
        Assert.Equal("Sök", Lesen(Function() Haupt.cmdSuche.Text))
    End Sub

    <Fact>
    Public Sub Falscher_Code_meldet_Fehler_und_Testversion_bleibt()
        ' Starten returns the frmAdvertise notice without leaving it.
        Dim Hinweis As frmAdvertise = Starten()

        Ausfuehren(Sub() Hinweis.txtAnmeldung.Text = "falsch")
        ' A wrong code is rejected with the same message whether sent by button or by Enter.
        ' Meldung_Beantworten returns the message text and confirms it with OK.
        Klicken(Hinweis.cmdAnmeldung)
        Assert.StartsWith("Der von Ihnen eingegebene Code ist nicht richtig", Meldung_Beantworten("OK"))
        Enter_Druecken(Hinweis.txtAnmeldung)
        Assert.StartsWith("Der von Ihnen eingegebene Code ist nicht richtig", Meldung_Beantworten("OK"))

        ' After both wrong attempts, VollVersion stays false and the notice stays open.
        Assert.False(Optionen.VollVersion)
        Assert.True(Lesen(Function() Hinweis.Visible))
    End Sub

    <Fact>
    Public Sub Beenden_schliesst_das_Programm_und_schreibt_die_Optionen()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Klicken(Haupt.mnuBeenden)

        Assert.True(Beendet())
        ' A fresh folder writes six lines in a fixed order on exit. The third line matches
        ' Optionen.Woerterb, and the fifth, "10", is the line the trainer tests read as the
        ' remaining trainer count.
        Assert.Equal({"True", "False", "Se_De", "deutsch", "10", "False"}, File.ReadAllLines(HomePfad & "Optionen.txt"))
    End Sub

    <Fact>
    Public Sub Info_zeigt_Programmname()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Klicken(Haupt.mnuInfo)
        ' frmInfo_Load copies MsgTitle into lblTitel. After OK, the test waits until the main
        ' window is topmost again.
        Dim Info As frmInfo = Warten(Of frmInfo)()
        Assert.Equal(MsgTitle, Lesen(Function() Info.lblTitel.Text))
        Klicken(Info.cmdOK)
        Warten(Of frmHaupt)()
    End Sub

End Class
