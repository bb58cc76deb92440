''' <summary>
''' Shows totals and a line chart of the answer statistics in mdlDatenInOut.Statistik, an array
''' whose entries each carry AnzRichtige and AnzFalsche counts. On load the button caption is set
''' for the language, and Zeichnen_Statistik draws everything into the picture box's bitmap. The
''' delete button can set the array to Nothing after a yes/no prompt, then redraws. Language tests
''' here check for "deutsch", so any other value gives Swedish text, the reverse of frmOptionen's
''' test.
''' </summary>
Public Class frmStatistik

    Private Sub frmStatistik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Sprache_Einstellen_Statistik()
        Zeichnen_Statistik()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub cmdLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoeschen.Click
        Dim res As Boolean
        If mdlDatenInOut.Optionen.Sprache = "deutsch" Then
            ' Answering No or closing the box leaves the statistics untouched; the redraw below
            ' runs either way.
            res = MsgBox("Möchten Sie die Statistik wirklich löschen?", MsgBoxStyle.YesNo, "Wörterbuch Schwedisch-Deutsch 4.0") = MsgBoxResult.Yes
            ' Nothing rather than an empty array is what Zeichnen_Statistik checks for in order to
            ' show the fixed zero totals.
            If res = True Then mdlDatenInOut.Statistik = Nothing
        Else
            res = MsgBox("Skulle du vilja radera statistiken?", MsgBoxStyle.YesNo, "Wörterbuch Schwedisch-Deutsch 4.0") = MsgBoxResult.Yes
            If res = True Then mdlDatenInOut.Statistik = Nothing
        End If
        Zeichnen_Statistik()
    End Sub

    Private Sub Sprache_Einstellen_Statistik()
        If mdlDatenInOut.Optionen.Sprache = "deutsch" Then
            cmdLoeschen.Text = "Statistik löschen"
        Else
            cmdLoeschen.Text = "Radera statistik"
        End If
    End Sub


    ''' <summary>
    ''' Works in a 150 by 100 logical space stretched over the picture box: the x axis runs from 18
    ''' to 140 at y 90, and 100 % lies at y 30.
    ''' </summary>
    Private Sub Zeichnen_Statistik()
        Dim i, GesAnzAktuell, AnzRichtigeAktuell As Integer
        ' Holds the x position of the vertical axis, not a scale factor.
        Dim xScale As Single = 18
        Dim BrushArt As New Drawing.SolidBrush(Color.Black)
        Dim LineArt As New Drawing.Pen(Color.Black, 0.1)
        Dim AktuellLineArt As New Drawing.Pen(Color.Red, 0.5)
        ' Sizes are in logical units, because text is scaled by the same transform as the lines.
        Dim FontArt1 As New Drawing.Font("Microsoft Sans Serif", 4, FontStyle.Bold)
        Dim FontArt2 As New Drawing.Font("Microsoft Sans Serif", 4)
        Dim FillArt As New Drawing.SolidBrush(Color.Gray)
        Dim PrtForm As Drawing.Graphics
        Dim yGes0, xAbstand, yGes2 As Single


        ' Drawn into the picture box's image, which it shows again on every repaint of its own;
        ' clearing it erases lines from an earlier call.
        If IsNothing(picGrafik.Image) Then picGrafik.Image = New Bitmap(picGrafik.Width, picGrafik.Height)
        PrtForm = Graphics.FromImage(picGrafik.Image)
        PrtForm.Clear(picGrafik.BackColor)

        ' For example, a 300 by 200 box gives factors 2 and 2, so the logical point (18, 90) lands
        ' at pixel (36, 180).
        PrtForm.ScaleTransform(CSng(picGrafik.Width / 150), CSng(picGrafik.Height / 100))


        ' Horizontale Achse Strich 18 - 140 in x-Richtung
        PrtForm.DrawLine(LineArt, xScale, 90, 140, 90)
        ' Vertikale Achse Strich 90 - 28 in y-Richtung
        PrtForm.DrawLine(LineArt, xScale, 90, xScale, 28)

        ' Ticks every 15 units up from the baseline mark 25, 50, 75 and 100 %; the 50 and 100 %
        ' ticks are drawn longer.
        PrtForm.DrawLine(LineArt, xScale, 75, xScale + 2, 75)
        PrtForm.DrawLine(LineArt, xScale, 60, xScale + 3, 60)
        PrtForm.DrawLine(LineArt, xScale, 45, xScale + 2, 45)
        PrtForm.DrawLine(LineArt, xScale, 30, xScale + 3, 30)

        For i = 0 To 4
            ' Each label sits at y = 90 - i * 15, raised by half a text height to centre it on its
            ' tick; for example i = 2 prints "50 %" around y 60.
            PrtForm.DrawString(i * 25 & " %", FontArt2, BrushArt, 1, 90 - i * 15 - PrtForm.MeasureString("X", FontArt2).Height / 2)
        Next i

        ' Totals add up the counts of every entry in the array.
        If Not IsNothing(mdlDatenInOut.Statistik) Then
            For i = 0 To UBound(mdlDatenInOut.Statistik)
                GesAnzAktuell = GesAnzAktuell + mdlDatenInOut.Statistik(i).AnzRichtige + mdlDatenInOut.Statistik(i).AnzFalsche
                AnzRichtigeAktuell = AnzRichtigeAktuell + mdlDatenInOut.Statistik(i).AnzRichtige
            Next i
    
            If mdlDatenInOut.Optionen.Sprache = "deutsch" Then
                PrtForm.DrawString("Anzahl aller Fragen:", FontArt1, BrushArt, 1, 1)
                PrtForm.DrawString(CStr(GesAnzAktuell), FontArt1, BrushArt, 60, 1)
                PrtForm.DrawString("davon richtig:", FontArt1, BrushArt, 1, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                ' Rows start at y 1 and step down 1.2 text heights each, with values at x 60;
                ' percentages are rounded to whole numbers, so 7 right of 10 shows "7 (70 %)".
                PrtForm.DrawString(CStr(AnzRichtigeAktuell) & " (" & Format(AnzRichtigeAktuell / GesAnzAktuell * 100, "0") & " %)", FontArt1, BrushArt, 60, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("davon falsch:", FontArt1, BrushArt, 1, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString(CStr(GesAnzAktuell - AnzRichtigeAktuell) & " (" & Format(100 - AnzRichtigeAktuell / GesAnzAktuell * 100, "0") & " %)", FontArt1, BrushArt, 60, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
            Else
                PrtForm.DrawString("Antal av all fragor:", FontArt1, BrushArt, 1, 1)
                PrtForm.DrawString(CStr(GesAnzAktuell), FontArt1, BrushArt, 60, 1)
                PrtForm.DrawString("rätt:", FontArt1, BrushArt, 1, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString(CStr(AnzRichtigeAktuell) & " (" & Format(AnzRichtigeAktuell / GesAnzAktuell * 100, "0") & " %)", FontArt1, BrushArt, 60, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("fel:", FontArt1, BrushArt, 1, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString(CStr(GesAnzAktuell - AnzRichtigeAktuell) & " (" & Format(100 - AnzRichtigeAktuell / GesAnzAktuell * 100, "0") & " %)", FontArt1, BrushArt, 60, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
            End If
        Else
            ' With no statistics, fixed zero strings are drawn, so no division takes place.
            If mdlDatenInOut.Optionen.Sprache = "deutsch" Then
                PrtForm.DrawString("Anzahl aller Fragen:", FontArt1, BrushArt, 1, 1)
                PrtForm.DrawString("0", FontArt1, BrushArt, 60, 1)
                PrtForm.DrawString("davon richtig:", FontArt1, BrushArt, 1, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("0 (0 %)", FontArt1, BrushArt, 60, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("davon falsch:", FontArt1, BrushArt, 1, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("0 (0 %)", FontArt1, BrushArt, 60, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
            Else
                PrtForm.DrawString("Antal av all fragor:", FontArt1, BrushArt, 1, 1)
                PrtForm.DrawString("0", FontArt1, BrushArt, 60, 1)
                PrtForm.DrawString("rätt:", FontArt1, BrushArt, 1, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("0 (0 %)", FontArt1, BrushArt, 60, 1 + 1.2 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("fel:", FontArt1, BrushArt, 1, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
                PrtForm.DrawString("0 (0 %)", FontArt1, BrushArt, 60, 1 + 2.4 * PrtForm.MeasureString("X", FontArt1).Height)
            End If
        End If

        If Not IsNothing(mdlDatenInOut.Statistik) Then
            ' A line needs two points, so the chart is drawn only for two or more entries; a
            ' single entry shows just the totals.
            If UBound(mdlDatenInOut.Statistik) > 0 Then
                ' Platz für x Testwerte -- zwischen 18 und 140 -> 122 / UBound(Statistik)
                xAbstand = (140 - xScale) / UBound(mdlDatenInOut.Statistik)
                For i = 1 To UBound(mdlDatenInOut.Statistik)
                    ' Each entry's share of right answers is scaled to 60 units; for example 3 of
                    ' 4 right gives 45, drawn at y 45 on the 75 % tick, and each segment joins an
                    ' entry to the one before it.
                    yGes0 = 60 * mdlDatenInOut.Statistik(i - 1).AnzRichtige / (mdlDatenInOut.Statistik(i - 1).AnzRichtige + mdlDatenInOut.Statistik(i - 1).AnzFalsche)
                    yGes2 = 60 * mdlDatenInOut.Statistik(i).AnzRichtige / (mdlDatenInOut.Statistik(i).AnzRichtige + mdlDatenInOut.Statistik(i).AnzFalsche)
                    PrtForm.DrawLine(AktuellLineArt, xScale + (i - 1) * xAbstand, 90 - yGes0, xScale + i * xAbstand, 90 - yGes2)
                Next i
            End If
        End If
        PrtForm.Dispose()
        ' Drawing into the bitmap does not repaint the box by itself, so Refresh is needed to show
        ' the new chart.
        picGrafik.Refresh()

    End Sub

End Class
