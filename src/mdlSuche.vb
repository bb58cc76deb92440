''' <summary>
''' Searches the sorted dictionary view ViewWB row by row by matching a term against the
''' comma-separated keywords in column 1, and classifies entries by word type from markers in their
''' text. Suche_Begriff is the core scanner: it starts at the row passed in, advances that ByRef
''' index and stops at the first match, so a caller repeats it from index + 1 to get further hits.
''' Suche_Aehnliches_Wort drives Suche_Begriff with shorter and shorter prefix patterns and uses
''' Bestimme_Wortart to keep only hits of the same type. All three read Optionen, so the dictionary
''' direction and the case setting must be loaded first.
''' </summary>
Module mdlSuche

    ''' <summary>
    ''' Asterisks pick the mode: "*x*" is a substring of the whole keyword text, "*x" a keyword
    ''' suffix, "x*" a keyword prefix, and anything else an exact keyword. On return ErgebnisFound
    ''' tells whether SuchIndex points at a matching row; without a match SuchIndex ends at
    ''' ViewWB.Count.
    ''' </summary>
    Public Sub Suche_Begriff(ByVal Suchbegriff As String, ByRef SuchIndex As Integer, ByRef ErgebnisFound As Boolean)
        Dim index As Integer, AlleWoerter() As String, i As Integer
        ' Die Schleife wird solange durchlaufen bis das Ende der Tabelle ViewWB erreicht ist.
        ' Die Schleife wird so lange durchlaufen, bis ein Ergebnis gefunden ist.

        ErgebnisFound = False
        Do While SuchIndex <= ViewWB.Count - 1
            index = 1
            i = 0
            ' Splits column 1 into AlleWoerter at each comma; index += 2 skips the comma and the
            ' character after it (the space in the "a, b" form), e.g. "gehen, laufen" gives
            ' {"gehen", "laufen"}.
            ReDim AlleWoerter(0)
            Do While index <= Len(CStr(ViewWB.Item(SuchIndex).Item(1)))

                If Mid(ViewWB.Item(SuchIndex).Item(1), index, 1) <> "," Then
                    ' Stichwörter zerlegen
                    AlleWoerter(i) = AlleWoerter(i) + Mid(ViewWB.Item(SuchIndex).Item(1), index, 1)
                    index += 1
                Else
                    i = i + 1
                    index += 2
                    ReDim Preserve AlleWoerter(i)
                End If
            Loop


            ErgebnisFound = False

            ' The substring mode tests the unsplit keyword text, so a match may span a comma;
            ' Mid(…, 2, Len - 2) strips both stars, e.g. "*und*" looks for "und". The row index
            ' advances only when there is no match.
            If Mid(Suchbegriff, 1, 1) = "*" And Mid(Suchbegriff, Len(Suchbegriff), 1) = "*" Then
                If Optionen.GrossKleinSchr Then
                    If InStr(CStr(ViewWB.Item(SuchIndex).Item(1)), Mid(Suchbegriff, 2, Len(Suchbegriff) - 2), vbBinaryCompare) > 0 Then
                        ErgebnisFound = True
                        Exit Sub
                    Else
                        SuchIndex += 1
                    End If
                Else
                    If InStr(CStr(ViewWB.Item(SuchIndex).Item(1)).ToLower, Mid(Suchbegriff, 2, Len(Suchbegriff) - 2).ToLower, vbBinaryCompare) > 0 Then
                        ErgebnisFound = True
                        Exit Sub
                    Else
                        SuchIndex += 1
                    End If


                End If

            ElseIf Mid(Suchbegriff, 1, 1) = "*" Then
                ' Suffix mode: a keyword must be at least as long as the term without its star.
                ' E.g. "*ung" (length 4) against "Rechnung" (length 8) compares Mid("*ung", 2, 3)
                ' = "ung" with Mid("Rechnung", 8 - 2) = "ung".
                If Optionen.GrossKleinSchr = True Then
                    For index = 0 To UBound(AlleWoerter)
                        If Len(AlleWoerter(index)) >= Len(Suchbegriff) - 1 Then
                            If Mid(Suchbegriff, 2, Len(Suchbegriff) - 1) = Mid(AlleWoerter(index), Len(AlleWoerter(index)) - (Len(Suchbegriff) - 2)) Then ' - 2, weil eins für das * und eins für das letzte Zeichen 
                                ErgebnisFound = True
                                Exit For   ' man muss nicht alle suchen
                            End If
                        End If
                    Next
                Else
                    For index = 0 To UBound(AlleWoerter)
                        If Len(AlleWoerter(index)) >= Len(Suchbegriff) - 1 Then
                            If Mid(Suchbegriff, 2, Len(Suchbegriff) - 1).ToLower = Mid(AlleWoerter(index), Len(AlleWoerter(index)) - (Len(Suchbegriff) - 2)).ToLower Then ' - 2, weil eins für das * und eins für das letzte Zeichen 
                                ErgebnisFound = True
                                Exit For   ' man muss nicht alle suchen
                            End If
                        End If
                    Next
                End If
                If ErgebnisFound Then Exit Sub
                SuchIndex += 1

            ElseIf Mid(Suchbegriff, Len(Suchbegriff), 1) = "*" Then
                ' Prefix mode: e.g. "Rech*" compares its first 4 characters "Rech" with the first
                ' 4 characters of each keyword at least 4 long.
                If Optionen.GrossKleinSchr = True Then
                    For index = 0 To UBound(AlleWoerter)
                        If Len(AlleWoerter(index)) >= Len(Suchbegriff) - 1 Then
                            If Mid(Suchbegriff, 1, Len(Suchbegriff) - 1) = Mid(AlleWoerter(index), 1, Len(Suchbegriff) - 1) Then ' - 1, weil eins für das * 
                                ErgebnisFound = True
                                Exit For   ' man muss nicht alle suchen
                            End If
                        End If
                    Next
                Else
                    For index = 0 To UBound(AlleWoerter)
                        If Len(AlleWoerter(index)) >= Len(Suchbegriff) - 1 Then
                            If Mid(Suchbegriff, 1, Len(Suchbegriff) - 1).ToLower = Mid(AlleWoerter(index), 1, Len(Suchbegriff) - 1).ToLower Then ' - 1, weil eins für das * 
                                ErgebnisFound = True
                                Exit For   ' man muss nicht alle suchen
                            End If
                        End If
                    Next
                End If

                If ErgebnisFound Then Exit Sub
                SuchIndex += 1
            Else
                ' Exact mode compares whole keywords, so "gehen" does not hit the keyword "gehen
                ' lassen".
                If Optionen.GrossKleinSchr = True Then
                    For index = 0 To UBound(AlleWoerter)
                        If Suchbegriff = AlleWoerter(index) Then
                            ErgebnisFound = True
                            Exit For   ' man muss nicht alle suchen
                        End If
                    Next
                Else
                    For index = 0 To UBound(AlleWoerter)
                        If Suchbegriff.ToLower = AlleWoerter(index).ToLower Then
                            ErgebnisFound = True
                            Exit For   ' man muss nicht alle suchen
                        End If
                    Next
                End If

                If ErgebnisFound Then Exit Sub
                SuchIndex += 1
            End If
        Loop


    End Sub

    ''' <summary>
    ''' Looks for another row of the same word type whose keywords begin with the first three
    ''' characters of the headword in column 0, then two, then one. IndexAehnWort is handed to
    ''' Suche_Begriff as the start row of each pass and, on success, holds the similar row.
    ''' </summary>
    Public Sub Suche_Aehnliches_Wort(ByVal IndexWort As Integer, ByRef IndexAehnWort As Integer, ByRef AehnlWortFound As Boolean)
        ' Prefix length tried first; it counts down to 1, and reaching 0 ends the search without a
        ' result.
        Dim WortLen As Integer = 3
        Dim StartIndex As Integer = IndexAehnWort
        Dim SfxWort As String
        Dim found As Boolean

        AehnlWortFound = False
        Do
            If WortLen = 0 Then
                AehnlWortFound = False
                Exit Sub
            End If
            ' Headwords shorter than WortLen skip that length; otherwise e.g. headword "bil; -en"
            ' yields "bil*", then "bi*", then "b*" on later passes.
            If Len(ViewWB.Item(IndexWort).Item(0)) >= WortLen Then
                SfxWort = Mid(ViewWB.Item(IndexWort).Item(0), 1, WortLen) + "*"
                Do
                    ' Suche_Begriff moves IndexAehnWort in place, so each pass of this loop
                    ' continues from the last rejected hit.
                    Suche_Begriff(SfxWort, IndexAehnWort, found)
                    If found Then
                        ' A hit counts only if it has the same word type and is not the word's own
                        ' row; otherwise the scan resumes one row after the hit.
                        If Bestimme_Wortart(IndexWort) = Bestimme_Wortart(IndexAehnWort) And IndexWort <> IndexAehnWort Then
                            AehnlWortFound = True
                            Exit Do
                        Else
                            IndexAehnWort += 1
                        End If
                    Else
                        AehnlWortFound = False
                        WortLen = WortLen - 1
                        ' The shorter prefix searches again from the row handed in.
                        IndexAehnWort = StartIndex
                        Exit Do
                    End If
                Loop
                If AehnlWortFound = True Then Exit Do
            Else
                WortLen = WortLen - 1
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Returns "Adjektiv", "Substantiv", "Verb" or "Sonstiges" from markers in the Swedish text;
    ''' the tests run in this order, so the first one that matches wins. Index is a position in
    ''' ViewWB.
    ''' </summary>
    Public Function Bestimme_Wortart(ByVal Index As Integer) As String
        Dim Schwedisch As String
        Dim Deutsch As String

        ' Column 2 holds the Swedish text in the German-Swedish layout; the local Deutsch reads
        ' column 1 in both layouts, which Read_WB fills with the keyword column.
        If Optionen.Woerterb = "Se_De" Then
            Schwedisch = CStr(ViewWB.Item(Index).Item(0))
            Deutsch = CStr(ViewWB.Item(Index).Item(1))
        Else
            Schwedisch = CStr(ViewWB.Item(Index).Item(2))
            Deutsch = CStr(ViewWB.Item(Index).Item(1))
        End If

        ' An entry counts as an adjective when its Swedish text has no ";" and its keyword column
        ' contains a comma.
        If InStr(Schwedisch, ";", vbBinaryCompare) = 0 And InStr(Deutsch, ",", vbBinaryCompare) > 0 Then
            Return "Adjektiv"
        ElseIf InStr(Schwedisch, "; -en", vbBinaryCompare) > 0 Or
                InStr(Schwedisch, "; -nen", vbBinaryCompare) > 0 Or
                InStr(Schwedisch, "; -et", vbBinaryCompare) > 0 Or
                InStr(Schwedisch, "; -or", vbBinaryCompare) > 0 Or
                InStr(Schwedisch, "; -ern", vbBinaryCompare) > 0 Or
                InStr(Schwedisch, "; -n", vbBinaryCompare) > 0 Then
            Return "Substantiv"
        ElseIf InStr(Schwedisch, "a; -r", vbBinaryCompare) > 0 Or InStr(Schwedisch, "|a; -er", vbBinaryCompare) > 0 Then
            ' Verb markers are tested only after every noun marker failed, so any text containing
            ' e.g. "; -n" is already a noun; "tala; -r" reaches this branch through "a; -r".
            Return "Verb"
        End If
        ' Any entry that matches none of the markers above ends up here.
        Return "Sonstiges"
    End Function

End Module
