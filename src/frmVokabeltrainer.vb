''' <summary>
''' Runs a multiple-choice vocabulary quiz. Each question shows column 0 of a random ViewWB entry as
''' the search term, with five choices. One choice is that entry's column 2 translation and the
''' other four are translations of other entries. Clicking a choice highlights it, and OK scores the
''' checked text against ViewWB(Index)(2), updates the right and wrong counters, then clears the
''' buttons and builds the next question. Index, IndexAlt and Antworten link the question builder to
''' the OK handler. Speichern_Statistik copies the session counters into the shared Statistik array
''' before the statistics dialog opens and when the form closes, and texts follow Optionen.Sprache.
''' </summary>
Public Class frmVokabeltrainer
    ''' <summary>
    ''' Five choice slots, index 0 to 4. An empty string marks a slot that is not filled yet.
    ''' </summary>
    Dim Antworten(4) As String
    Dim Suchbegriff As String
    ''' <summary>
    ''' Indices of entries already asked in this form session. It is Nothing before the first
    ''' question and again after a full round.
    ''' </summary>
    Dim IndexAlt() As Integer
    Dim Index As Integer
    Dim AnzRichtig As Integer
    Dim AnzFalsch As Integer
    ''' <summary>
    ''' True once this session's counts own the last Statistik entry, so later saves overwrite that
    ''' entry instead of appending another one.
    ''' </summary>
    Dim StatGesp As Boolean = False

    Private Sub frmVokabeltrainer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Sprache_Einstellen_Vokabeltrainer()

        Call Auswahl_Delete()

        Call Auswahl_Suchbegriff()

        lblRichtigAnz.Text = AnzRichtig
        lblFalschAnz.Text = AnzFalsch

        Call Read_Statistik()

    End Sub


    Private Sub frmVokabeltrainer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        ' Speichern_Statistik must run first so that the current session's counts are already in
        ' Statistik when it is written.
        Call Speichern_Statistik()

        Call Write_Statistik()

    End Sub

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click

        ' Closing raises Closed, so the session is saved there. The same holds for the confirmed
        ' cancel.
        Me.Close()

    End Sub

    Private Sub mnuStatistik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatistik.Click

        Dim frmInstance As frmStatistik

        frmInstance = New frmStatistik

        ' Saving first means the dialog also sees this session's counts.
        Call Speichern_Statistik()

        frmInstance.ShowDialog()

        ' If Statistik is Nothing when the dialog returns, the session restarts at zero and
        ' StatGesp is cleared. The next save then appends a fresh entry instead of updating one
        ' that no longer exists.
        If IsNothing(Statistik) Then

            AnzRichtig = 0
            AnzFalsch = 0

            lblRichtigAnz.Text = AnzRichtig
            lblFalschAnz.Text = AnzFalsch

            StatGesp = False

        End If

    End Sub

    Private Sub rdbAntwort_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_1.Click

        ' Every radio button click goes through Auswahl_Antwort, which moves the highlight to the
        ' clicked button.
        Call Auswahl_Antwort(rdbAntwort_1)

    End Sub

    Private Sub rdbAntwort_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_2.Click

        Call Auswahl_Antwort(rdbAntwort_2)

    End Sub

    Private Sub rdbAntwort_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_3.Click

        Call Auswahl_Antwort(rdbAntwort_3)

    End Sub

    Private Sub rdbAntwort_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_4.Click

        Call Auswahl_Antwort(rdbAntwort_4)

    End Sub

    Private Sub rdbAntwort_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAntwort_5.Click

        Call Auswahl_Antwort(rdbAntwort_5)

    End Sub

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click

        Dim Meldung As String

        If Optionen.Sprache = "deutsch" Then

            Meldung = "Möchten Sie wirklich abbrechen?"

        Else

            Meldung = "Skulle du vilja sluta träningen?"

        End If

        If MsgBox(Meldung, MsgBoxStyle.YesNo, MsgTitle) = MsgBoxResult.Yes Then

            Me.Close()

        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim Auswahl As String

        ' With no choice checked the click does nothing: no score changes and the question stays.
        If rdbAntwort_1.Checked = False And rdbAntwort_2.Checked = False And rdbAntwort_3.Checked = False And rdbAntwort_4.Checked = False And rdbAntwort_5.Checked = False Then

            Exit Sub

        End If

        If rdbAntwort_1.Checked = True Then

            Auswahl = rdbAntwort_1.Text

        ElseIf rdbAntwort_2.Checked = True Then

            Auswahl = rdbAntwort_2.Text

        ElseIf rdbAntwort_3.Checked = True Then

            Auswahl = rdbAntwort_3.Text

        ElseIf rdbAntwort_4.Checked = True Then

            Auswahl = rdbAntwort_4.Text

        ElseIf rdbAntwort_5.Checked = True Then

            Auswahl = rdbAntwort_5.Text

        End If

        ' The comparison is by text, so any choice whose text equals the correct translation
        ' counts as right.
        If Auswahl = ViewWB(Index)(2) Then

            AnzRichtig = AnzRichtig + 1

        Else

            AnzFalsch = AnzFalsch + 1

            If Optionen.Sprache = "deutsch" Then

                MsgBox("Leider falsch, die richtige Antwort ist '" & ViewWB(Index)(2) & "'.", MsgBoxStyle.OkOnly, "Wörterbuch Schwedisch-Deutsch 4.0")

            Else

                MsgBox("Det är fel, det rätta svaret är " & ViewWB(Index)(2) & ".", MsgBoxStyle.OkOnly, "Wörterbuch Schwedisch-Deutsch 4.0")

            End If

        End If

        lblRichtigAnz.Text = AnzRichtig
        lblFalschAnz.Text = AnzFalsch

        ' Clearing before rebuilding keeps the previous question's texts, checks and highlight
        ' from carrying over.
        Call Auswahl_Delete()

        Call Auswahl_Suchbegriff()

    End Sub

    Private Sub Sprache_Einstellen_Vokabeltrainer()

        If Optionen.Sprache = "deutsch" Then

            Me.Text = "Vokabeltrainer"

            mnuDatei.Text = "Datei"

            mnuBeenden.Text = "Beenden"

            mnuExtras.Text = "Extras"

            mnuStatistik.Text = "Statistik"

            lblRichtig.Text = "Richtig:"

            lblFalsch.Text = "Falsch:"

            cmdAbbrechen.Text = "Abbrechen"

        Else

            Me.Text = "Vokabulärtrainare"

            mnuDatei.Text = "Arkiv"

            mnuBeenden.Text = "Avsluta"

            mnuExtras.Text = "Verktyg"

            mnuStatistik.Text = "Statistik"

            lblRichtig.Text = "Rätt:"

            lblFalsch.Text = "Fel:"

            cmdAbbrechen.Text = "Avbryt"

        End If

    End Sub

    Private Sub Auswahl_Delete()

        rdbAntwort_1.Checked = False
        rdbAntwort_1.BackColor = Me.BackColor
        rdbAntwort_1.Text = ""

        rdbAntwort_2.Checked = False
        rdbAntwort_2.BackColor = Me.BackColor
        rdbAntwort_2.Text = ""

        rdbAntwort_3.Checked = False
        rdbAntwort_3.BackColor = Me.BackColor
        rdbAntwort_3.Text = ""

        rdbAntwort_4.Checked = False
        rdbAntwort_4.BackColor = Me.BackColor
        rdbAntwort_4.Text = ""

        rdbAntwort_5.Checked = False
        rdbAntwort_5.BackColor = Me.BackColor
        rdbAntwort_5.Text = ""

    End Sub

    ''' <summary>
    ''' Every back colour is reset first so that only the chosen button stays PaleGreen. Setting
    ''' Checked here keeps it in step with what cmdOK_Click reads.
    ''' </summary>
    Private Sub Auswahl_Antwort(ByRef rdbRadioButton As RadioButton)

        rdbAntwort_1.BackColor = Me.BackColor
        rdbAntwort_2.BackColor = Me.BackColor
        rdbAntwort_3.BackColor = Me.BackColor
        rdbAntwort_4.BackColor = Me.BackColor
        rdbAntwort_5.BackColor = Me.BackColor

        rdbRadioButton.Checked = True

        rdbRadioButton.BackColor = Color.PaleGreen

    End Sub

    Private Sub Auswahl_Suchbegriff()

        Dim Zaehler As Integer
        Dim Treffer As Boolean
        Dim AehnlWortFound As Boolean
        Dim ii As Integer
        Dim ZufallsAntwortPos1 As Integer
        Dim ZufallsAntwortPos2 As Integer
        Dim RichtigeAntwortPos As Integer
        Dim TrefferIndexAlt As Boolean = False

        AehnlWortFound = False
        Treffer = False

        For Zaehler = 0 To 4

            ' Cleared because the slot filling below treats "" as free and checks for duplicates
            ' against these slots.
            Antworten(Zaehler) = ""

        Next

        ' Draws again until the index is not yet in IndexAlt, so a word is not asked twice in the
        ' same form session until every word has been asked; then a new round begins.
        If IsNothing(IndexAlt) = False AndAlso UBound(IndexAlt) + 1 >= WordCounter Then IndexAlt = Nothing

        ' Each pass draws one index. A hit in IndexAlt repeats the pass, while a miss appends the
        ' index and ends the loop. When IndexAlt is Nothing, the first draw is taken and starts
        ' the list.
        Do While True

            TrefferIndexAlt = False

            Randomize()

            ' Yields 0 to WordCounter - 1. For example, with WordCounter 10 and Rnd 0.57, Int(5.7
            ' + 1) = 6, and minus 1 gives 5.
            Index = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1

            If IsNothing(IndexAlt) = False Then

                For Zaehler = 0 To UBound(IndexAlt)

                    If Index = IndexAlt(Zaehler) Then

                        TrefferIndexAlt = True

                        Exit For

                    End If

                Next

                If TrefferIndexAlt = False Then

                    ReDim Preserve IndexAlt(UBound(IndexAlt) + 1)

                    IndexAlt(UBound(IndexAlt)) = Index

                    Exit Do

                End If

            Else

                ReDim IndexAlt(0)

                IndexAlt(0) = Index

                Exit Do

            End If

        Loop

        Suchbegriff = ViewWB(Index)(0)

        Randomize()

        ' Int(5 * Rnd()) yields 0 to 4. For example, Rnd 0.99 gives Int(4.95) = 4, the last slot.
        RichtigeAntwortPos = CInt(Int((4 - 0 + 1) * Rnd() + 0))

        Antworten(RichtigeAntwortPos) = ViewWB(Index)(2)

        ' Two wrong answers come from random other entries whose translation is not yet a choice.
        ' Each goes into a still empty slot, with "" marking a free slot.
        For Zaehler = 0 To 1

            Do While True

                Randomize()

                ZufallsAntwortPos1 = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1

                ' An entry is accepted only if it is not the asked one and its translation is not
                ' already a choice, so no two choices show the same text.
                If ZufallsAntwortPos1 <> Index And Array.IndexOf(Antworten, ViewWB(ZufallsAntwortPos1)(2)) < 0 Then Exit Do

            Loop

            Do While True

                Randomize()

                ' Retries until an empty slot comes up. With the correct answer placed, four slots
                ' are free on the first pass and three on the second.
                ZufallsAntwortPos2 = CInt(Int((4 - 0 + 1) * Rnd() + 0))

                If Antworten(ZufallsAntwortPos2) = "" Then Exit Do

            Loop

            Antworten(ZufallsAntwortPos2) = ViewWB(ZufallsAntwortPos1)(2)

        Next

        ' Two more wrong answers come from Suche_Aehnliches_Wort. If AehnlWortFound stays False, a
        ' random other entry is used instead.
        For Zaehler = 0 To 1

            ' Each of the two lookups starts again from position 0.
            ZufallsAntwortPos1 = 0

            Do While True

                Treffer = False

                Call Suche_Aehnliches_Wort(Index, ZufallsAntwortPos1, AehnlWortFound)

                If AehnlWortFound = False Then

                    Do While True

                        Randomize()

                        ZufallsAntwortPos1 = CInt(Int((WordCounter - 1 + 1) * Rnd() + 1)) - 1

                        If ZufallsAntwortPos1 <> Index And Array.IndexOf(Antworten, ViewWB(ZufallsAntwortPos1)(2)) < 0 Then Exit Do

                    Loop

                    Exit Do

                Else

                    ' If the found entry's translation is already a choice, the position moves on
                    ' by one and Suche_Aehnliches_Wort is called again from there. The loop ends
                    ' at the first translation not yet shown.
                    For ii = 0 To 4

                        If Antworten(ii) = ViewWB(ZufallsAntwortPos1)(2) Then

                            ZufallsAntwortPos1 = ZufallsAntwortPos1 + 1

                            Treffer = True

                            Exit For

                        End If

                    Next

                    If Treffer = False Then Exit Do

                End If

            Loop

            ' Fills the lowest free slot. After the correct answer and two random ones, two slots
            ' remain, so these two passes fill all five.
            For ii = 0 To 4

                If Antworten(ii) = "" Then

                    Antworten(ii) = ViewWB(ZufallsAntwortPos1)(2)

                    Exit For

                End If

            Next

        Next

        lblSuchbegriff.Text = Suchbegriff
        ' Slot i appears in rdbAntwort_(i+1), so RichtigeAntwortPos decides which button carries
        ' the correct answer.
        rdbAntwort_1.Text = Antworten(0)
        rdbAntwort_2.Text = Antworten(1)
        rdbAntwort_3.Text = Antworten(2)
        rdbAntwort_4.Text = Antworten(3)
        rdbAntwort_5.Text = Antworten(4)

    End Sub

    Private Sub Speichern_Statistik()

        If StatGesp = False Then

            ' Appends only when at least one answer has been scored, so a session without answers
            ' leaves Statistik unchanged.
            If AnzRichtig > 0 Or AnzFalsch > 0 Then

                If Not (IsNothing(Statistik)) Then

                    ReDim Preserve Statistik(UBound(Statistik) + 1)

                    Statistik(UBound(Statistik)).AnzRichtige = AnzRichtig
                    Statistik(UBound(Statistik)).AnzFalsche = AnzFalsch

                Else

                    ReDim Statistik(0)

                    Statistik(0).AnzRichtige = AnzRichtig
                    Statistik(0).AnzFalsche = AnzFalsch

                End If

                StatGesp = True

            End If

        Else

            ' Later calls overwrite the last entry. For example, 3 right and 1 wrong are saved
            ' from the menu, then 2 more are answered right; closing updates the entry to 5 and 1
            ' instead of adding a second one.
            If Not (IsNothing(Statistik)) Then

                Statistik(UBound(Statistik)).AnzRichtige = AnzRichtig
                Statistik(UBound(Statistik)).AnzFalsche = AnzFalsch

            End If

        End If

    End Sub

End Class
