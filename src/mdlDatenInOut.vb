''' <summary>
''' Holds the program's shared state (options, the dictionary table with its sorted view, and the
''' statistics array) and moves it between memory and plain text files. Options and statistics files
''' live under HomePfad, while dictionaries are read from and written to a Source folder relative to
''' the current directory. Create_Ordner creates HomePfad when it is missing; the write routines
''' open their files with FileMode.Create, which makes the file but not a missing folder.
''' Read_Options should run before Read_WB and the statistics routines, because the view's sort
''' column and the statistics file name both depend on Optionen.Woerterb. Dictionary and statistics
''' files share one block format: a "$" line opens each block, followed by a fixed number of value
''' lines.
''' </summary>
Module mdlDatenInOut

    ''' <summary>
    ''' Settings saved one per line by Write_Options and read back in the same order by
    ''' Read_Options; Woerterb picks the dictionary direction ("Se_De" or otherwise), and
    ''' GrossKleinSchr = True makes the searches in mdlSuche case-sensitive.
    ''' </summary>
    Structure Options
        Dim AnzeigeSonderz As Boolean
        Dim VollVersion As Boolean
        Dim Woerterb As String
        Dim Sprache As String
        Dim AnzVokabelTr As Integer
        Dim GrossKleinSchr As Boolean
    End Structure

    ''' <summary>
    ''' One statistics block: a count of right and a count of wrong answers, kept in Statistik in
    ''' file order.
    ''' </summary>
    Structure Stat
        Dim AnzRichtige As Integer
        Dim AnzFalsche As Integer
    End Structure

    ''' <summary>
    ''' Three text columns whose order depends on the dictionary direction; column 1 is the
    ''' comma-separated keyword column (Stichwörter) in both layouts, which mdlSuche searches.
    ''' </summary>
    Public WB As New DataTable("WB")
    Public ViewWB As DataView
    ' Es wird eine abgeleitete Tabelle (View) aus unserer zentralen Datentabelle festgelegt und diese später sortiert. 

    Public Statistik() As Stat

    Public Optionen As Options
    Public CurTxtBox As String

    ''' <summary>
    ''' Suche_Begriff in mdlSuche has a ByRef parameter with the same name, which hides this field
    ''' inside that method.
    ''' </summary>
    Public SuchIndex As Integer = 0
    Public WordCounter As Integer = 0  ' Die Anzahl der Wörter wird gezählt    

    ''' <summary>
    ''' Per-user documents folder plus a fixed subfolder; the trailing backslash lets file names be
    ''' appended directly, e.g. HomePfad + "Optionen.txt".
    ''' </summary>
    Public HomePfad As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\Wörterbuch Schwedisch-Deutsch\"
    Public MasterVersion As Boolean = False
    Public MsgTitle As String = "Wörterbuch Schwedisch-Deutsch 4.1"

    '-----------------PROZEDUREN ZUM LESEN UND SCHREIBEN VON DATEN---------------------



    '***********************************************************************************
    Public Sub Create_Ordner()
        ' CreateDirectory also succeeds on an existing folder and creates missing parent folders,
        ' so the check only skips a needless call.
        If System.IO.Directory.Exists(HomePfad) = False Then
            System.IO.Directory.CreateDirectory(HomePfad)
        Else
        End If
    End Sub

    '***********************************************************************************

    Public Sub Read_Options()
        Dim FilNam As String
        FilNam = HomePfad + "Optionen.txt"

        ' Only a missing file falls back to defaults; other I/O errors, or a line that CBool or
        ' CInt cannot convert, propagate to the caller.
        Try

            Dim strm As New IO.FileStream(FilNam, IO.FileMode.Open, IO.FileAccess.Read)
            Dim reader As New IO.StreamReader(strm)

            ' Lines are read in exactly the order Write_Options writes them; CStr(True) gives
            ' "True", which CBool parses back.
            Optionen.AnzeigeSonderz = CBool(reader.ReadLine)
            Optionen.VollVersion = CBool(reader.ReadLine)
            Optionen.Woerterb = reader.ReadLine
            Optionen.Sprache = reader.ReadLine
            Optionen.AnzVokabelTr = CInt(reader.ReadLine)
            Optionen.GrossKleinSchr = CBool(reader.ReadLine)
            reader.Close()

        Catch excp As System.IO.FileNotFoundException
            ' First-run defaults: Swedish-German dictionary, AnzVokabelTr 10, case-insensitive
            ' search.
            Optionen.AnzeigeSonderz = True
            Optionen.VollVersion = False
            Optionen.Woerterb = "Se_De"
            Optionen.Sprache = "deutsch"
            Optionen.AnzVokabelTr = 10
            Optionen.GrossKleinSchr = False

        End Try

    End Sub

    '***********************************************************************************

    Public Sub Write_Options()
        Dim FilNam As String
        FilNam = HomePfad + "Optionen.txt"

        ' FileMode.Create truncates an existing file, so each call rewrites the whole option set;
        ' it throws if HomePfad does not exist yet, so Create_Ordner has to have run first.
        Dim strm As New IO.FileStream(FilNam, IO.FileMode.Create, IO.FileAccess.Write)
        Dim writer As New IO.StreamWriter(strm)

        writer.WriteLine(CStr(Optionen.AnzeigeSonderz))
        writer.WriteLine(CStr(Optionen.VollVersion))
        writer.WriteLine(Optionen.Woerterb)
        writer.WriteLine(Optionen.Sprache)
        writer.WriteLine(CStr(Optionen.AnzVokabelTr))
        writer.WriteLine(CStr(Optionen.GrossKleinSchr))
        writer.Close()
    End Sub

    '***********************************************************************************
    'Mit dieser Funktion wird eine Wörterbuchdatei eingelesen.
    'Jeder Block innerhalb einer Wörterbuchdatei beginnt mit einer Zeile "$" und enthält drei Zeilen, welche ein Wort repräsentieren. Die Blöcke werden
    'in die Datentabelle WB eingelesen.

    Public Sub Read_WB(ByRef Sprache As String)

        WB.Clear()   ' Alle Daten aus WB entfernen
        ' WB is replaced by a new table, so ViewWB has to be rebuilt on it below; a view on the old
        ' table would keep showing the old rows.
        WB = New DataTable("WB")

        ' The Sprache argument decides column order: column 0 is the headword of the source
        ' language, column 2 the translation, and column 1 the keywords in either case.
        If Sprache = "Se_De" Then
            WB.Columns.Add("Schwedisch") ' Für das schwedisch-deutsche Wörterbuch wird eine Spalte "Schwedisch" eingerichtet
            WB.Columns.Add("Stichwörter")
            WB.Columns.Add("Deutsch")
        Else
            WB.Columns.Add("Deutsch")
            WB.Columns.Add("Stichwörter")
            WB.Columns.Add("Schwedisch")
        End If

        ' The view is built after the columns exist, because Sort names a column; the sort key
        ' comes from Optionen.Woerterb rather than from the Sprache argument.
        ViewWB = New DataView(WB)
        If Optionen.Woerterb = "Se_De" Then
            ViewWB.Sort = "Schwedisch" ' Die Datentabelle wird nach Schwedischen Wörtern sortiert, auch bei der Suche wird auf die Datentabelle "ViewWB" zugegriffen 
        Else
            ViewWB.Sort = "Deutsch"
        End If

        ' Relative path resolved against the current directory, e.g. Sprache "Se_De" opens
        ' Source\WB_Se_De.wb.
        Dim InFilNam As String = "Source\WB_" + Sprache + ".wb"
        Dim row As DataRow
        Try
            Dim strm As New IO.FileStream(InFilNam, IO.FileMode.Open, IO.FileAccess.Read)
            Dim reader As New IO.StreamReader(strm)
            ' Each "$" line is followed by three value lines copied into columns 0 to 2. Any other
            ' line triggers a second ReadLine, and reading stops when that line is empty or at end
            ' of file, since ReadLine then returns Nothing and VB's = treats Nothing as equal to
            ' "".
            Do
                If reader.ReadLine = "$" Then   ' Blockanfang
                    WordCounter += 1
                    row = WB.NewRow
                    row(0) = reader.ReadLine
                    row(1) = reader.ReadLine
                    row(2) = reader.ReadLine
                    WB.Rows.Add(row)

                ElseIf reader.ReadLine = "" Then
                    Exit Do
                End If
            Loop
            reader.Close()
        Catch e As System.IO.FileNotFoundException
            MsgBox("Die Wörterbuchdatei kann nicht gefunden werden." + Chr(10) +
                    "Bitte setzen Sie sich mit dem Autor des Programms unter" + Chr(10) + "www.woerterbuch-autor.example um die Datei kostenlos zu ersetzen!",
                    MsgBoxStyle.OkOnly, "Wörterbuch Schwedisch-Deutsch 4.0")
        End Try

    End Sub

    '***********************************************************************************

    Public Sub Write_WB(ByRef Sprache As String)

        ' Writes the "$" plus three lines format that Read_WB expects, in WB's row order rather
        ' than the view's sort order; FileMode.Create replaces the existing file.
        Dim OutFilNam As String = "Source\WB_" + Sprache + ".wb"
        Dim Index As Integer
        Dim strm As New IO.FileStream(OutFilNam, IO.FileMode.Create, IO.FileAccess.Write)
        Dim writer As New IO.StreamWriter(strm)

        For Index = 0 To WB.Rows.Count - 1   ' Die Wörter werden zunächst Zeilen für Zeilen abgespeichert
            writer.WriteLine("$")
            ' TrimEnd drops trailing whitespace, so padded cell values are saved without it.
            writer.WriteLine(CStr(WB.Rows(Index).Item(0)).TrimEnd)
            writer.WriteLine(CStr(WB.Rows(Index).Item(1)).TrimEnd)
            writer.WriteLine(CStr(WB.Rows(Index).Item(2)).TrimEnd)
        Next
        writer.Close()

    End Sub

    '***********************************************************************************

    Public Sub Read_Statistik()
        ' The file is chosen by dictionary direction, so each direction keeps its own counts.
        Dim InFilNam As String
        If Optionen.Woerterb = "Se_De" Then
            InFilNam = HomePfad + "Statistik_SeDe.txt"
        Else
            InFilNam = HomePfad + "Statistik_DeSe.txt"
        End If

        ' Reset first, so a missing file or one without "$" blocks leaves Statistik as Nothing,
        ' which Write_Statistik then saves as an empty file.
        Statistik = Nothing
        Try
            Dim strm As New IO.FileStream(InFilNam, IO.FileMode.Open, IO.FileAccess.Read)
            Dim reader As New IO.StreamReader(strm)

            Do
                If reader.ReadLine = "$" Then   ' Blockanfang

                    ' The array grows by one entry per block with ReDim Preserve, keeping file
                    ' order; e.g. lines $, 3, 1, $, 0, 2 give Statistik(0) = 3 right/1 wrong and
                    ' Statistik(1) = 0 right/2 wrong.
                    If IsNothing(Statistik) Then
                        ReDim Statistik(0)
                        Statistik(0).AnzRichtige = CInt(reader.ReadLine)
                        Statistik(0).AnzFalsche = CInt(reader.ReadLine)

                    Else
                        ReDim Preserve Statistik(UBound(Statistik) + 1)
                        Statistik(UBound(Statistik)).AnzRichtige = CInt(reader.ReadLine)
                        Statistik(UBound(Statistik)).AnzFalsche = CInt(reader.ReadLine)
                    End If

                ElseIf reader.ReadLine = "" Then
                    Exit Do
                End If
            Loop
            reader.Close()
        Catch e As System.IO.FileNotFoundException
        End Try

    End Sub

    '***********************************************************************************

    Public Sub Write_Statistik()
        Dim OutFilNam As String
        If Optionen.Woerterb = "Se_De" Then
            OutFilNam = HomePfad + "Statistik_SeDe.txt"
        Else
            OutFilNam = HomePfad + "Statistik_DeSe.txt"
        End If

        Dim strm As New IO.FileStream(OutFilNam, IO.FileMode.Create, IO.FileAccess.Write)
        Dim writer As New IO.StreamWriter(strm)
        Dim Index As Integer

        ' Each entry becomes a "$" line followed by its two counts as decimal text, matching what
        ' Read_Statistik parses with CInt.
        If Not IsNothing(Statistik) Then
            For Index = 0 To UBound(Statistik)
                writer.WriteLine("$")
                writer.WriteLine(Statistik(Index).AnzRichtige)
                writer.WriteLine(Statistik(Index).AnzFalsche)

            Next
        End If
        writer.Close()
    End Sub

End Module
