''' <summary>
''' Tests the dictionary management window and the invert tool opened from it. Oeffnen sets
''' MasterVersion before starting: without it the window is read-only, and with it the window can
''' add, remove and invert entries. A test that needs special data calls Vorbereiten itself and
''' overwrites files in the copied Source folder; Oeffnen then skips preparation because Ordner is
''' already set. Results are checked in the grid and edit fields and in the .wb files written back,
''' which Bloecke reads without their "$" separator lines.
''' </summary>
Public Class VerwaltenTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufraeumen()
    End Sub

    Private Function Oeffnen(ByVal Master As Boolean) As frmVerwalten
        If Ordner Is Nothing Then Vorbereiten()
        ' This must come after Vorbereiten, which resets MasterVersion to False.
        MasterVersion = Master
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        Klicken(Haupt.mnuHinzuf)
        Return Warten(Of frmVerwalten)()
    End Function

    Private Function Felder(ByVal Verw As frmVerwalten) As String
        ' Uses the same " | " format as Zeile, so a grid row and the edit fields can be compared
        ' directly.
        Return Lesen(Function() Verw.txtSprache_1.Text & " | " & Verw.txtStichw_1.Text & " | " & Verw.txtSprache_2.Text)
    End Function

    Private Function Zeile(ByVal Verw As frmVerwalten, ByVal i As Integer) As String
        Return Lesen(Function() Verw.grdTabelle(i, 0) & " | " & Verw.grdTabelle(i, 1) & " | " & Verw.grdTabelle(i, 2))
    End Function

    ''' <summary>Tippt Taste für Taste; eine Taste landet nur im Feld, solange es den Fokus hat.</summary>
    Private Sub Tippen(ByVal Feld As TextBox, ByVal Text As String)
        ' SelectedText replaces the current selection, so after SelectAll the first typed
        ' character replaces the whole text.
        For Each Zeichen As Char In Text
            Ausfuehren(Sub() If Feld.Focused Then Feld.SelectedText = Zeichen)
        Next
    End Sub

    Private Function Bloecke(ByVal Datei As String) As String()
        ' Each entry in a .wb file is a "$" line followed by three lines. Dropping the "$" lines
        ' leaves three lines per entry, which is why 38 entries give 38 * 3 lines.
        Return File.ReadAllLines(Path.Combine(Ordner, "Source", Datei)).Where(Function(z) z <> "$").ToArray()
    End Function

    <Fact>
    Public Sub Woerterbuch_anzeigen_zeigt_alle_Eintraege_schreibgeschuetzt()
        Dim Verw As frmVerwalten = Oeffnen(False)

        ' The shipped Swedish file has 39 entries. The count label pair reads "(Anzahl Einträge"
        ' and "39)".
        Assert.Equal(39, Lesen(Function() Verw.BindingContext(Verw.grdTabelle.DataSource).Count))
        Assert.Equal("(Anzahl Einträge 39)", Lesen(Function() Verw.lblBeschrAnzEintr.Text & " " & Verw.lblAnzEintr.Text))
        Ausfuehren(Sub() Verw.grdTabelle.CurrentRowIndex = 5)
        ' Selecting grid row 5 fills the three edit fields from that row.
        Assert.Equal(Zeile(Verw, 5), Felder(Verw))
        Assert.True(Lesen(Function() Verw.txtSprache_1.ReadOnly And Verw.txtStichw_1.ReadOnly And Verw.txtSprache_2.ReadOnly))
        Assert.False(Lesen(Function() Verw.cmdHinzufg.Visible Or Verw.cmdEntfernen.Visible Or Verw.cmdInvert.Visible))
    End Sub

    <Fact>
    Public Sub Master_fuegt_hinzu_entfernt_und_speichert()
        Dim Verw As frmVerwalten = Oeffnen(True)

        ' With empty fields, the add button leaves the count at 39.
        Klicken(Verw.cmdHinzufg)
        Assert.Equal("39)", Lesen(Function() Verw.lblAnzEintr.Text))
        Ausfuehren(Sub()
                       Verw.txtSprache_1.Text = "tåg; -et, ="
                       Verw.txtStichw_1.Text = "tåg, tåget"
                       Verw.txtSprache_2.Text = "Zug, der"
                   End Sub)
        ' Filled fields add a row, raising the count to 40, and clear the fields.
        Klicken(Verw.cmdHinzufg)
        Assert.Equal("40)", Lesen(Function() Verw.lblAnzEintr.Text))
        Assert.Equal(" |  | ", Felder(Verw))

        ' Eine Kopie der gewählten Zeile wird abgelehnt, Entfernen nimmt die gewählte Zeile heraus.
        Ausfuehren(Sub() Verw.grdTabelle.CurrentRowIndex = 3)
        Dim Entfernt As String = Zeile(Verw, 3)
        Klicken(Verw.cmdHinzufg)
        Assert.Equal("40)", Lesen(Function() Verw.lblAnzEintr.Text))
        ' Removing row 3 brings both the label and the bound row count back to 39.
        Klicken(Verw.cmdEntfernen)
        Assert.Equal("39)", Lesen(Function() Verw.lblAnzEintr.Text))
        Assert.Equal(39, Lesen(Function() Verw.BindingContext(Verw.grdTabelle.DataSource).Count))

        ' Nach Entfernen der letzten Zeile wählt die Eingabe wieder die erste passende Zeile.
        Ausfuehren(Sub() Verw.grdTabelle.CurrentRowIndex = 38)
        ' Row 38 is the last of the 39 rows.
        Dim Letzte As String = Zeile(Verw, 38)
        Klicken(Verw.cmdEntfernen)
        Assert.Equal("38)", Lesen(Function() Verw.lblAnzEintr.Text))
        ' Typing "s" keeps "s" in the first field and fills the other two fields from the first
        ' row that matches, skog.
        Tippen(Verw.txtSprache_1, "s")
        Assert.Equal("s | skog, skogen, skogar | Wald, der", Felder(Verw))

        Klicken(Verw.cmdOK)
        ' OK writes the table back to Source: 38 entries, including the added Zug and neither
        ' removed headword.
        Dim Datei As String() = Bloecke("WB_Se_De.wb")
        Assert.Equal(38 * 3, Datei.Length)
        Assert.Contains("Zug, der", Datei)
        Assert.DoesNotContain(Entfernt.Split("|"c)(0).Trim(), Datei)
        Assert.DoesNotContain(Letzte.Split("|"c)(0).Trim(), Datei)

        ' After a restart in the same folder, "tåget" finds the added entry through its second
        ' field.
        Klicken(Warten(Of frmHaupt)().mnuBeenden)
        Assert.True(Beendet())
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        Ausfuehren(Sub() Haupt.txtSuche.Text = "tåget")
        Klicken(Haupt.cmdSuche)
        Assert.Equal("Zug, der", Lesen(Function() Haupt.lblSprache_2.Text))
    End Sub

    <Fact>
    Public Sub Master_Entfernen_nach_dem_letzten_Eintrag_entfernt_nichts()
        Vorbereiten()
        ' A file with a single entry, so the first removal empties the table.
        File.WriteAllLines(Path.Combine(Ordner, "Source", "WB_Se_De.wb"), {"$", "tåg; -et, =", "tåg, tåget", "Zug, der"})
        Dim Verw As frmVerwalten = Oeffnen(True)

        Ausfuehren(Sub() Verw.grdTabelle.CurrentRowIndex = 0)
        ' A second removal on the empty table changes nothing, and the same window stays open.
        Klicken(Verw.cmdEntfernen)
        Assert.Equal("0)", Lesen(Function() Verw.lblAnzEintr.Text))
        Klicken(Verw.cmdEntfernen)
        Assert.Same(Verw, Warten(Of frmVerwalten)())
        Assert.Equal("0)", Lesen(Function() Verw.lblAnzEintr.Text))
    End Sub

    <Fact>
    Public Sub Master_Eingabe_waehlt_Zeile_filtert_Zeichen_und_fuegt_Buchstaben_ein()
        Dim Verw As frmVerwalten = Oeffnen(True)

        ' Tippen only types into a focused field, so focus is set first.
        Ausfuehren(Sub() Verw.txtSprache_1.Focus())
        Tippen(Verw.txtSprache_1, "sk")
        ' Typing "sk" selects the first row starting with sk, skog. The other two fields are
        ' filled from that row while the first field keeps the typed text.
        Assert.Equal("sk | skog, skogen, skogar | Wald, der", Felder(Verw))
        Assert.Equal("skog; -en, -ar", Lesen(Function() Verw.grdTabelle(Verw.grdTabelle.CurrentRowIndex, 0)))
        Ausfuehren(Sub() Verw.txtSprache_1.SelectAll())
        Tippen(Verw.txtSprache_1, "sn")
        Assert.Equal("snabb", Lesen(Function() Verw.grdTabelle(Verw.grdTabelle.CurrentRowIndex, 0)))

        ' "$" and the line feed are removed as the text is set, leaving "abc". In .wb files, "$"
        ' lines separate the entries.
        Ausfuehren(Sub() Verw.txtStichw_1.Text = "a$b" & Chr(10) & "c$")
        Assert.Equal("abc", Lesen(Function() Verw.txtStichw_1.Text))

        Ausfuehren(Sub()
                       Verw.txtSprache_2.Focus()
                       Verw.txtSprache_2.Text = "Wld"
                       ' With the caret at 1 in "Wld", cmdAE puts ä into txtSprache_2, which has
                       ' focus. txtSprache_1 stays "sn".
                       Verw.txtSprache_2.SelectionStart = 1
                   End Sub)
        Klicken(Verw.cmdAE)
        Assert.Equal("Wäld", Lesen(Function() Verw.txtSprache_2.Text))
        Assert.Equal("sn", Lesen(Function() Verw.txtSprache_1.Text))
    End Sub

    Private Function Invert_Oeffnen() As frmInvert
        Dim Verw As frmVerwalten = Oeffnen(True)
        Klicken(Verw.cmdInvert)
        Return Warten(Of frmInvert)()
    End Function

    Private Function Freigegeben(ByVal Inv As frmInvert) As String
        ' Lists the names of the enabled buttons, in a fixed order, separated by spaces. The test
        ' below shows each step enabling only the next one.
        Return Lesen(Function() String.Join(" ", New Button() {Inv.cmdInvert, Inv.cmdSync, Inv.cmdSyncEntf, Inv.cmdEntfernen, Inv.cmdSpeichern}.Where(Function(b) b.Enabled).Select(Function(b) b.Name)))
    End Function

    <Fact>
    Public Sub Master_Invertieren_Synchronisieren_Entfernen_Speichern()
        Vorbereiten()
        ' This preset removal list holds one entry. After saving, the rows removed in the grid are
        ' appended to it.
        File.WriteAllLines(Path.Combine(Ordner, "Source", "WB_EntfDeSe.wb"), {"$", "Haus, das", "Haus, Häuser", "hus; -et, ="})
        Dim DeSe As String() = Bloecke("WB_De_Se.wb")
        Dim Inv As frmInvert = Invert_Oeffnen()
        Assert.Equal("cmdInvert", Freigegeben(Inv))

        ' Inverting writes WB_Inv_De_Se.wb with 39 entries. The first entry repeats "Haus, das" as
        ' its first two lines.
        Klicken(Inv.cmdInvert)
        Dim Invertiert As String() = Bloecke("WB_Inv_De_Se.wb")
        Assert.Equal(39 * 3, Invertiert.Length)
        Assert.Equal({"Haus, das", "Haus, das", "hus; -et, ="}, Invertiert.Take(3))
        Assert.Equal("cmdSync", Freigegeben(Inv))

        ' Synchronising writes a file equal to WB_De_Se.wb.
        Klicken(Inv.cmdSync)
        Assert.Equal(DeSe, Bloecke("WB_Sync_Inv_De_Se.wb"))
        Assert.Equal("cmdSyncEntf", Freigegeben(Inv))

        ' Removing against the list drops the entry that matches the preset, which is the first
        ' entry of WB_De_Se.wb, so the first three lines go. WordCounter stays 39.
        Klicken(Inv.cmdSyncEntf)
        Assert.Equal(DeSe.Skip(3), Bloecke("WB_Entf_Sync_Inv_De_Se.wb"))
        Assert.Equal(39, WordCounter)
        Assert.Equal("cmdEntfernen cmdSpeichern", Freigegeben(Inv))

        Ausfuehren(Sub() Inv.grdInvert.CurrentCell = New DataGridCell(0, 0))
        Klicken(Inv.cmdEntfernen)
        ' Nach Sortieren per Spaltenkopf nimmt Entfernen die gezeigte Zeile, auf der leeren neuen
        ' Zeile nichts.
        Ausfuehren(Sub()
                       ' After sorting by Deutsch in descending order, row 0 is the row shown
                       ' first, and Gezeigt captures it.
                       Inv.ViewTables.Sort = "Deutsch DESC"
                       Inv.grdInvert.CurrentCell = New DataGridCell(0, 0)
                   End Sub)
        Dim Gezeigt As String() = Lesen(Function() New String() {Inv.grdInvert(0, 0), Inv.grdInvert(0, 1), Inv.grdInvert(0, 2)})
        Klicken(Inv.cmdEntfernen)
        ' Rows 0 to Count-1 hold data, so row Count is the empty new row.
        Ausfuehren(Sub() Inv.grdInvert.CurrentCell = New DataGridCell(Inv.ViewTables.Count, 0))
        Klicken(Inv.cmdEntfernen)
        Klicken(Inv.cmdSpeichern)
        ' The expected result starts with the 6 lines that remain after dropping the first two
        ' entries: one removed by synchronising, one removed at row 0. The shown row is then taken
        ' out. The removal list receives those first two entries plus the shown row.
        Dim Rest As List(Of String) = DeSe.Skip(6).ToList()
        Rest.RemoveRange(Rest.IndexOf(Gezeigt(0)), 3)
        Assert.Equal(DeSe.Take(6).Concat(Gezeigt), Bloecke("WB_EntfDeSe.wb"))
        Assert.Equal(Rest, Bloecke("WB_New_De_Se.wb"))
        ' Saving leaves WB_De_Se.wb itself unchanged.
        Assert.Equal(DeSe, Bloecke("WB_De_Se.wb"))
    End Sub

    <Fact>
    Public Sub Master_Invertieren_behaelt_ein_Wort_einmal_und_meldet_fehlende_Liste()
        Vorbereiten()
        ' Three entries share the translation "Zug, der". The inverted file keeps one entry for
        ' it, with tåg as its last line.
        File.WriteAllLines(Path.Combine(Ordner, "Source", "WB_Se_De.wb"), {"$", "tåg; -et, =", "tåg", "Zug, der", "$", "tåget", "tåget", "Zug, der", "$", "tågen", "tågen", "Zug, der"})
        ' Without WB_De_Se.wb, synchronising reports that the second table could not be read.
        File.Delete(Path.Combine(Ordner, "Source", "WB_De_Se.wb"))
        Dim Inv As frmInvert = Invert_Oeffnen()

        Klicken(Inv.cmdInvert)
        Assert.Equal({"Zug, der", "Zug, der", "tåg; -et, ="}, Bloecke("WB_Inv_De_Se.wb"))
        Klicken(Inv.cmdSync)
        Assert.Equal("Fehler beim Einlesen der zweiten Tabelle.", Meldung_Beantworten("OK"))
    End Sub

    <Fact>
    Public Sub Master_Sync_Entfernt_ohne_Entfernliste_entfernt_nichts()
        Dim Inv As frmInvert = Invert_Oeffnen()

        Klicken(Inv.cmdInvert)
        Klicken(Inv.cmdSync)
        Klicken(Inv.cmdSyncEntf)

        ' With the Source folder unchanged, the synchronised removal step reproduces WB_De_Se.wb
        ' and removes nothing.
        Assert.Equal(Bloecke("WB_De_Se.wb"), Bloecke("WB_Entf_Sync_Inv_De_Se.wb"))
    End Sub

End Class
