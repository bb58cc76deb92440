''' <summary>
''' Tests the vocabulary trainer opened from the main window: the trial notice with its remaining
''' call count, questions with five answer buttons, the right and wrong counters, the statistics
''' files in HomePfad and the statistics window. Trainer_Oeffnen passes the notice with OK.
''' Beantworten picks an answer by comparing the button texts with the translation looked up in the
''' loaded table. Tests that need preset options or statistics call Vorbereiten and write those
''' files before starting.
''' </summary>
Public Class VokabeltrainerTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufraeumen()
    End Sub

    Private Function Trainer_Oeffnen(ByVal Haupt As frmHaupt) As frmVokabeltrainer
        Klicken(Haupt.mnuVokabeltrainer)
        Klicken(Warten(Of frmAdvertise_VokabelTrain)().cmdOK)
        Return Warten(Of frmVokabeltrainer)()
    End Function

    Private Function Antworten(ByVal Trainer As frmVokabeltrainer) As RadioButton()
        Return {Trainer.rdbAntwort_1, Trainer.rdbAntwort_2, Trainer.rdbAntwort_3, Trainer.rdbAntwort_4, Trainer.rdbAntwort_5}
    End Function

    ''' <summary>Die Übersetzung des gefragten Wortes aus dem geladenen Wörterbuch.</summary>
    Private Function Richtige_Antwort(ByVal Trainer As frmVokabeltrainer) As String
        Dim Wort As String = Lesen(Function() Trainer.lblSuchbegriff.Text)
        ' Builds a filter on the first column with the column name in brackets and single quotes
        ' doubled, so O'x becomes 'O''x'. It returns the third column of the first matching row.
        Return CStr(WB.Select("[" & WB.Columns(0).ColumnName & "] = '" & Wort.Replace("'", "''") & "'")(0)(2))
    End Function

    ''' <summary>Wählt die richtige oder eine falsche Antwort, OK; gibt die Meldung zurück, die dann kommt.</summary>
    Private Function Beantworten(ByVal Trainer As frmVokabeltrainer, ByVal Richtig As Boolean) As String
        Dim Loesung As String = Richtige_Antwort(Trainer)
        ' Picks the first button whose text equals the solution exactly when Richtig is true. For
        ' a wrong answer, that is the first button with a different text.
        Klicken(Antworten(Trainer).First(Function(r) (Lesen(Function() r.Text) = Loesung) = Richtig))
        Klicken(Trainer.cmdOK)
        ' A right answer shows no message. A wrong one shows a message box, which is confirmed
        ' with OK and returned.
        If Richtig Then Return ""
        Return Meldung_Beantworten("OK")
    End Function

    Private Function Zaehler(ByVal Trainer As frmVokabeltrainer) As String
        Return Lesen(Function() Trainer.lblRichtigAnz.Text & " " & Trainer.lblFalschAnz.Text)
    End Function

    Private Function Statistik_Datei(ByVal Name As String) As String()
        Return File.ReadAllLines(HomePfad & Name)
    End Function

    <Fact>
    Public Sub Testversion_zeigt_und_verbraucht_Trainer_Aufrufe()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Klicken(Haupt.mnuVokabeltrainer)
        Dim Hinweis As frmAdvertise_VokabelTrain = Warten(Of frmAdvertise_VokabelTrain)()
        ' A fresh folder starts with 10 trainer calls. One opening uses one, so exiting writes "9"
        ' as the fifth line of Optionen.txt.
        Assert.Equal("10", Lesen(Function() Hinweis.lblAnzVokTr.Text))
        Klicken(Hinweis.cmdOK)
        Klicken(Warten(Of frmVokabeltrainer)().mnuBeenden)
        Klicken(Warten(Of frmHaupt)().mnuBeenden)

        Assert.True(Beendet())
        Assert.Equal("9", Statistik_Datei("Optionen.txt")(4))
    End Sub

    <Fact>
    Public Sub Ohne_verbleibende_Aufrufe_oeffnet_der_Trainer_nicht()
        Vorbereiten()
        ' With -1 as the fifth options line, the notice shows 0, the trainer does not open, and
        ' the value stays -1.
        File.WriteAllLines(HomePfad & "Optionen.txt", {"True", "False", "Se_De", "deutsch", "-1", "False"})
        Dim Haupt As frmHaupt = Starten_Hauptfenster()

        Klicken(Haupt.mnuVokabeltrainer)
        Dim Hinweis As frmAdvertise_VokabelTrain = Warten(Of frmAdvertise_VokabelTrain)()
        Assert.Equal("0", Lesen(Function() Hinweis.lblAnzVokTr.Text))
        Klicken(Hinweis.cmdOK)

        Assert.Same(Haupt, Warten(Of frmHaupt)())
        Assert.Equal(-1, Optionen.AnzVokabelTr)
    End Sub

    <Fact>
    Public Sub Trainer_fragt_zaehlt_und_nennt_die_richtige_Antwort()
        Dim Trainer As frmVokabeltrainer = Trainer_Oeffnen(Starten_Hauptfenster())
        Dim Wort As String = Lesen(Function() Trainer.lblSuchbegriff.Text)
        Dim Texte As String() = Lesen(Function() Antworten(Trainer).Select(Function(r) r.Text).ToArray())
        ' All five buttons carry text, and one of them is the correct translation.
        Assert.DoesNotContain("", Texte)
        Assert.Contains(Richtige_Antwort(Trainer), Texte)

        ' OK with no answer selected keeps the same word and leaves both counters at 0.
        Klicken(Trainer.cmdOK)
        Assert.Equal(Wort, Lesen(Function() Trainer.lblSuchbegriff.Text))
        Assert.Equal("0 0", Zaehler(Trainer))

        Beantworten(Trainer, True)
        Assert.Equal("1 0", Zaehler(Trainer))
        Dim Loesung As String = Richtige_Antwort(Trainer)
        ' The message quotes the correct answer in single quotes.
        Assert.Equal("Leider falsch, die richtige Antwort ist '" & Loesung & "'.", Beantworten(Trainer, False))
        Assert.Equal("1 1", Zaehler(Trainer))
    End Sub

    <Fact>
    Public Sub Trainer_fragt_kein_Wort_zweimal_bis_alle_gefragt_sind()
        Dim Trainer As frmVokabeltrainer = Trainer_Oeffnen(Starten_Hauptfenster())
        Dim Gefragt As New List(Of String)

        ' After 39 right answers, all 39 words asked were different. The word shown next is one of
        ' them again.
        For i As Integer = 1 To 39
            Gefragt.Add(Lesen(Function() Trainer.lblSuchbegriff.Text))
            Beantworten(Trainer, True)
        Next

        Assert.Equal(39, Gefragt.Distinct().Count())
        Assert.Equal("39 0", Zaehler(Trainer))
        Assert.Contains(Lesen(Function() Trainer.lblSuchbegriff.Text), Gefragt)
    End Sub

    <Fact>
    Public Sub Abbrechen_fragt_und_Schliessen_speichert_die_Sitzung()
        Vorbereiten()
        ' Each session is stored as a "$" line followed by the right count and then the wrong
        ' count. This session adds the block "$", "1", "1".
        File.WriteAllLines(HomePfad & "Statistik_SeDe.txt", {"$", "3", "1"})
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        Dim Trainer As frmVokabeltrainer = Trainer_Oeffnen(Haupt)
        Beantworten(Trainer, True)
        Beantworten(Trainer, False)

        Klicken(Trainer.cmdAbbrechen)
        ' "No" keeps the trainer open. "Yes" closes it and saves the session.
        Meldung_Beantworten("No")
        Assert.True(Lesen(Function() Trainer.Visible))
        Klicken(Trainer.cmdAbbrechen)
        Meldung_Beantworten("Yes")
        Warten(Of frmHaupt)()
        Assert.Equal({"$", "3", "1", "$", "1", "1"}, Statistik_Datei("Statistik_SeDe.txt"))

        ' Eine Sitzung ohne Antworten fügt nichts hinzu.
        Klicken(Trainer_Oeffnen(Haupt).mnuBeenden)
        Warten(Of frmHaupt)()
        Assert.Equal({"$", "3", "1", "$", "1", "1"}, Statistik_Datei("Statistik_SeDe.txt"))

        ' After switching direction, the session goes to Statistik_DeSe.txt, which is created
        ' holding one block.
        Klicken(Haupt.rdbDeSchwe)
        Trainer = Trainer_Oeffnen(Haupt)
        Beantworten(Trainer, True)
        Klicken(Trainer.mnuBeenden)
        Warten(Of frmHaupt)()
        Assert.Equal({"$", "1", "0"}, Statistik_Datei("Statistik_DeSe.txt"))
    End Sub

    <Fact>
    Public Sub Aehnliches_Wort_sucht_kuerzere_Anfaenge_ab_der_uebergebenen_Zeile()
        Dim Haupt As frmHaupt = Starten_Hauptfenster()
        Klicken(Haupt.rdbDeSchwe)
        ' The lambda captures Zeile and Gefunden, so the values written back by the call are
        ' visible here. Starting at row 0, the call reports a hit at "Straße, die". Starting one
        ' row past that hit, the next call finds nothing.
        Dim Stadt As Integer = ViewWB.Find("Stadt, die"), Zeile As Integer = 0, Gefunden As Boolean

        Ausfuehren(Sub() Suche_Aehnliches_Wort(Stadt, Zeile, Gefunden))
        Assert.True(Gefunden)
        Assert.Equal("Straße, die", ViewWB(Zeile)(0))

        ' Der nächste Versuch nach einer doppelten Antwort beginnt hinter dem Treffer.
        Zeile += 1
        Ausfuehren(Sub() Suche_Aehnliches_Wort(Stadt, Zeile, Gefunden))
        Assert.False(Gefunden)
    End Sub

    ''' <summary>
    ''' Ob das Bildfeld auf dem Bildschirm eine rote Linie zeigt. X zeichnet ein eben geöffnetes Fenster
    ''' erst etwas später, daher wird bis zu fünf Sekunden gelesen, bis das Erwartete erscheint.
    ''' </summary>
    Private Function Rote_Linie(ByVal Statistik As frmStatistik, ByVal Erwartet As Boolean) As Boolean
        ' Takes a screenshot of the picture box's screen area. Any pixel with R above 200 and G
        ' and B below 80 counts as red.
        Dim Bereich As Rectangle = Lesen(Function() Statistik.picGrafik.RectangleToScreen(Statistik.picGrafik.ClientRectangle))
        Dim Ende As Date = Now.AddSeconds(5)
        Do
            Rote_Linie = False
            Using Bild As New Bitmap(Bereich.Width, Bereich.Height)
                Using g As Graphics = Graphics.FromImage(Bild)
                    g.CopyFromScreen(Bereich.Location, Point.Empty, Bereich.Size)
                End Using
                For x As Integer = 0 To Bild.Width - 1
                    For y As Integer = 0 To Bild.Height - 1
                        Dim c As Color = Bild.GetPixel(x, y)
                        If c.R > 200 And c.G < 80 And c.B < 80 Then Rote_Linie = True
                    Next
                Next
            End Using
            ' Returns as soon as the result matches the expectation. After 5 seconds it returns
            ' the last result seen, so the caller's assert fails.
            If Rote_Linie = Erwartet Or Now > Ende Then Exit Function
            Threading.Thread.Sleep(100)
        Loop
    End Function

    <Fact>
    Public Sub Statistik_zeigt_Verlauf_und_loescht_nach_Ja()
        Vorbereiten()
        ' Two stored sessions plus the current one, which has one wrong answer, give 3 entries in
        ' Statistik.
        File.WriteAllLines(HomePfad & "Statistik_SeDe.txt", {"$", "3", "1", "$", "4", "1"})
        Dim Trainer As frmVokabeltrainer = Trainer_Oeffnen(Starten_Hauptfenster())
        Beantworten(Trainer, False)

        Klicken(Trainer.mnuStatistik)
        Dim Statistik As frmStatistik = Warten(Of frmStatistik)()
        Assert.Equal(3, UBound(mdlDatenInOut.Statistik) + 1)
        Assert.True(Rote_Linie(Statistik, True))
        ' Zeichnet das Bildfeld allein sich neu, bleibt die Linie.
        Ausfuehren(Sub() Statistik.picGrafik.Refresh())
        Assert.True(Rote_Linie(Statistik, True))

        Klicken(Statistik.cmdLoeschen)
        Meldung_Beantworten("No")
        Assert.NotNull(mdlDatenInOut.Statistik)
        Klicken(Statistik.cmdLoeschen)
        Meldung_Beantworten("Yes")
        ' After "Yes", Statistik is Nothing and the red line disappears.
        Assert.Null(mdlDatenInOut.Statistik)
        Assert.False(Rote_Linie(Statistik, False))

        Klicken(Statistik.cmdOK)
        Warten(Of frmVokabeltrainer)()
        ' Deleting also resets the counters to 0 0, so closing the trainer writes an empty
        ' statistics file.
        Assert.Equal("0 0", Zaehler(Trainer))
        Klicken(Trainer.mnuBeenden)
        Warten(Of frmHaupt)()
        Assert.Empty(Statistik_Datei("Statistik_SeDe.txt"))
    End Sub

End Class
