' Builds a German-first table from the rows of WB, merges it with an existing German–Swedish file,
' takes out entries removed before, lets the user remove more, and saves each stage as a .wb text
' file under Source. Each record in these files is a "$" line followed by a German line, a
' Stichwörter line and a Swedish line. The first three handlers each disable their own button and
' enable the next, so the steps run in order, once each. Running once also matters because each
' step adds the same named columns to a table field. ViewTables is rebound at the first three
' stages, so the grid shows the table of the latest one.
Imports System.IO

Public Class frmInvert

    ''' <summary>
    ''' View the grid is bound to. cmdEntfernen maps the grid's row number through it, so by then it
    ''' must be the view over EntfSyncInvWB.
    ''' </summary>
    Public ViewTables As DataView
    ''' <summary>
    ''' Entries read from WB_De_Se.wb by Syncro; their values overwrite or extend the inverted
    ''' entries.
    ''' </summary>
    Public DeSeAlt As New DataTable("DeSeAlt")
    ''' <summary>
    ''' Removed entries: loaded from WB_EntfDeSe.wb, added to by cmdEntfernen and written back by
    ''' cmdSpeichern, so a removal also applies on the next run.
    ''' </summary>
    Public EntfDeSe As New DataTable("EntfDeSe")
    Public InvWB As New DataTable("InvWB")
    ''' <summary>
    ''' Inverted file read back and merged with DeSeAlt by Syncro.
    ''' </summary>
    Public SyncInvWB As New DataTable("SyncInvWB")
    ''' <summary>
    ''' Copy of SyncInvWB with removed entries taken out; shown for removal and saved to
    ''' WB_New_De_Se.wb.
    ''' </summary>
    Public EntfSyncInvWB As New DataTable("EntfSyncInvWB")

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Only Invert starts enabled, because every later step reads a table or file made by the step
    ''' before it.
    ''' </summary>
    Private Sub frmInvert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdInvert.Enabled = True
        cmdSync.Enabled = False
        cmdSyncEntf.Enabled = False
        cmdEntfernen.Enabled = False
        cmdSpeichern.Enabled = False
    End Sub

    Private Sub cmdInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvert.Click
        Dim r As DataRow
        Dim i As Integer
        Dim j As Integer

        InvWB.Columns.Add("Deutsch")
        InvWB.Columns.Add("Stichwörter")
        InvWB.Columns.Add("Schwedisch")

        'binden der Tabelle an ihre Viewstelle
        ViewTables = New DataView(InvWB)
        grdInvert.DataSource = ViewTables

        ' Each WB row gives one inverted row: its third column becomes both the German word and
        ' the Stichwörter, and its first column becomes the Swedish text.
        For i = 0 To WB.Rows.Count - 1
            r = InvWB.NewRow
            r.Item(0) = WB.Rows(i).Item(2)
            r.Item(1) = WB.Rows(i).Item(2)
            r.Item(2) = WB.Rows(i).Item(0)
            InvWB.Rows.Add(r)
        Next

        i = 0
        ' Removes other rows with the same German word as row i. The i <> j test stops row i from
        ' removing itself; after a removal the next row has moved up to j.
        Do While i <= InvWB.Rows.Count - 1 'Löschen von semantisch gleichen Wörtern
            j = 0
            Do While j <= InvWB.Rows.Count - 1
                ' The first row of each German word is kept. With words A, B, A, A and i = 0, the
                ' row at j = 2 is removed, the last A moves up to 2 and is removed too, leaving A,
                ' B. String = here is case-sensitive.
                If InvWB.Rows(i).Item(0) = InvWB.Rows(j).Item(0) And i <> j Then
                    InvWB.Rows.Remove(InvWB.Rows(j))
                Else
                    j = j + 1
                End If
            Loop
            i = i + 1
        Loop

        Dim WB_Inv_Pfad As String
        WB_Inv_Pfad = "Source\WB_Inv_De_Se.wb"
        ' FileMode.Create overwrites any earlier file. Values lose trailing blanks, and Syncro
        ' reads this file back as its first table.
        Dim fs1 As New System.IO.FileStream(WB_Inv_Pfad, FileMode.Create, FileAccess.Write)
        Dim sw1 As New StreamWriter(fs1)
        For i = 0 To InvWB.Rows.Count - 1
            sw1.WriteLine("$")
            sw1.WriteLine(CStr(InvWB.Rows(i).Item(0)).TrimEnd)
            sw1.WriteLine(CStr(InvWB.Rows(i).Item(1)).TrimEnd)
            sw1.WriteLine(CStr(InvWB.Rows(i).Item(2)).TrimEnd)
        Next
        sw1.Close()
        cmdInvert.Enabled = False
        cmdSync.Enabled = True

    End Sub

    Private Sub cmdSync_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSync.Click
        Dim i As Integer

        ' Reads the file just written into SyncInvWB and WB_De_Se.wb into DeSeAlt, then merges
        ' DeSeAlt into SyncInvWB by German word.
        Syncro(SyncInvWB, "Source\WB_Inv_De_Se.wb", DeSeAlt, "Source\WB_De_Se.wb")


        Dim WB_Sync_Inv_Pfad As String
        WB_Sync_Inv_Pfad = "Source\WB_Sync_Inv_De_Se.wb"
        Dim fs1 As New System.IO.FileStream(WB_Sync_Inv_Pfad, FileMode.Create, FileAccess.Write)
        Dim sw1 As New StreamWriter(fs1)
        For i = 0 To SyncInvWB.Rows.Count - 1
            sw1.WriteLine("$")
            sw1.WriteLine(CStr(SyncInvWB.Rows(i).Item(0)).TrimEnd)
            sw1.WriteLine(CStr(SyncInvWB.Rows(i).Item(1)).TrimEnd)
            sw1.WriteLine(CStr(SyncInvWB.Rows(i).Item(2)).TrimEnd)
        Next
        sw1.Close()

        cmdSync.Enabled = False
        cmdSyncEntf.Enabled = True
    End Sub

    Private Sub cmdSyncEntf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSyncEntf.Click
        Dim r As DataRow
        Dim i As Integer
        Dim j As Integer

        EntfSyncInvWB.Columns.Add("Deutsch")
        EntfSyncInvWB.Columns.Add("Stichwörter")
        EntfSyncInvWB.Columns.Add("Schwedisch")


        ' Removals below and in cmdEntfernen change only this copy; SyncInvWB keeps the merged
        ' state.
        For i = 0 To SyncInvWB.Rows.Count - 1
            r = EntfSyncInvWB.NewRow
            r.Item(0) = SyncInvWB.Rows(i).Item(0)
            r.Item(1) = SyncInvWB.Rows(i).Item(1)
            r.Item(2) = SyncInvWB.Rows(i).Item(2)
            EntfSyncInvWB.Rows.Add(r)
        Next

        'binden der Tabelle an ihre Viewstelle
        ViewTables = New DataView(EntfSyncInvWB)
        grdInvert.DataSource = ViewTables

        Dim WB_EntfDeSe_Pfad As String

        WB_EntfDeSe_Pfad = "Source\WB_EntfDeSe.wb"
        EntfDeSe.Columns.Add("Deutsch")
        EntfDeSe.Columns.Add("Stichwörter")
        EntfDeSe.Columns.Add("Schwedisch")
        ' A missing removal file raises no message; the removal list then starts empty.
        Try
            Dim fs1 As New System.IO.FileStream(WB_EntfDeSe_Pfad, FileMode.Open, FileAccess.Read)
            Dim sr1 As New StreamReader(fs1)
            ' At end of stream ReadLine returns Nothing. That is not "$", but the second ReadLine
            ' in the ElseIf also gives Nothing, which VB's = treats as equal to "", so the loop
            ' ends.
            Do
                If sr1.ReadLine = "$" Then
                    r = EntfDeSe.NewRow
                    r.Item(0) = sr1.ReadLine
                    r.Item(1) = sr1.ReadLine
                    r.Item(2) = sr1.ReadLine
                    EntfDeSe.Rows.Add(r)
                ElseIf sr1.ReadLine = "" Then
                    Exit Do
                End If
            Loop
            sr1.Close()
        Catch FnF As IO.FileNotFoundException
        End Try

        ' Each removed entry takes out at most one row: the first whose German word equals it.
        For i = 0 To EntfDeSe.Rows.Count - 1
            j = 0
            Do
                If EntfDeSe.Rows(i).Item(0) = EntfSyncInvWB.Rows(j).Item(0) Then
                    EntfSyncInvWB.Rows.Remove(EntfSyncInvWB.Rows(j))
                    Exit Do
                End If
                j = j + 1
            Loop Until j = EntfSyncInvWB.Rows.Count
        Next

        Dim WB_EntfSync_Inv_Sp_Pfad As String
        WB_EntfSync_Inv_Sp_Pfad = "Source\WB_Entf_Sync_Inv_De_Se.wb"
        ' This file holds the state before any removals made in the grid; cmdSpeichern writes the
        ' later state to WB_New_De_Se.wb.
        Dim fs2 As New System.IO.FileStream(WB_EntfSync_Inv_Sp_Pfad, FileMode.Create, FileAccess.Write)
        Dim sw1 As New StreamWriter(fs2)
        For i = 0 To EntfSyncInvWB.Rows.Count - 1
            sw1.WriteLine("$")
            sw1.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(0)).TrimEnd)
            sw1.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(1)).TrimEnd)
            sw1.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(2)).TrimEnd)
        Next
        sw1.Close()
        cmdSyncEntf.Enabled = False
        cmdEntfernen.Enabled = True
        cmdSpeichern.Enabled = True
    End Sub

    Private Sub cmdEntfernen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEntfernen.Click
        Dim r, newr As DataRow
        Dim i As Integer

        ' The grid row number is taken in the grid's view, which may be sorted; the empty new row at
        ' the end holds no entry.
        i = grdInvert.CurrentCell.RowNumber
        If i >= EntfSyncInvWB.Rows.Count Then Exit Sub
        ' Going through the view row reaches the underlying DataRow, so the entry under the cursor
        ' is moved even when the grid is sorted.
        r = ViewTables(i).Row
        newr = EntfDeSe.NewRow
        newr.Item(0) = r.Item(0)
        newr.Item(1) = r.Item(1)
        newr.Item(2) = r.Item(2)
        EntfDeSe.Rows.Add(newr)
        ' Removing the DataRow also drops it from the view and the grid; nothing is written until
        ' cmdSpeichern.
        EntfSyncInvWB.Rows.Remove(r)
    End Sub

    Private Sub grdInvert_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdInvert.CurrentCellChanged
        Dim iRow As Integer

        ' Selecting the whole row of the current cell marks the entry that cmdEntfernen will move.
        iRow = grdInvert.CurrentCell.RowNumber
        grdInvert.Select(iRow)
    End Sub

    Private Sub cmdSpeichern_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSpeichern.Click
        Dim i As Integer

        Dim WB_Pfad As String
        WB_Pfad = "Source\WB_EntfDeSe.wb"

        ' Overwrites the removal file with all removed entries: those loaded in cmdSyncEntf plus
        ' those moved since.
        Dim fs3 As New System.IO.FileStream(WB_Pfad, FileMode.Create, FileAccess.Write)
        Dim sw1 As New StreamWriter(fs3)
        For i = 0 To EntfDeSe.Rows.Count - 1
            sw1.WriteLine("$")
            sw1.WriteLine(CStr(EntfDeSe.Rows(i).Item(0)).TrimEnd)
            sw1.WriteLine(CStr(EntfDeSe.Rows(i).Item(1)).TrimEnd)
            sw1.WriteLine(CStr(EntfDeSe.Rows(i).Item(2)).TrimEnd)
        Next
        sw1.Close()

        WB_Pfad = "Source\WB_New_De_Se.wb"

        ' The remaining entries of EntfSyncInvWB make up this file.
        Dim fs4 As New System.IO.FileStream(WB_Pfad, FileMode.Create, FileAccess.Write)
        Dim sw2 As New StreamWriter(fs4)
        For i = 0 To EntfSyncInvWB.Rows.Count - 1
            sw2.WriteLine("$")
            sw2.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(0)).TrimEnd)
            sw2.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(1)).TrimEnd)
            sw2.WriteLine(CStr(EntfSyncInvWB.Rows(i).Item(2)).TrimEnd)
        Next
        sw2.Close()
    End Sub

    ''' <summary>
    ''' Loads the file at Pfad_1 into Table_1, binding the grid to it, and the file at Pfad_2 into
    ''' Table_2, then merges Table_2 into Table_1 by German word. A missing file shows a message and
    ''' returns before the merge. Columns are added on every call, so each table can pass through
    ''' here only once.
    ''' </summary>
    Public Sub Syncro(ByRef Table_1 As DataTable, ByVal Pfad_1 As String, ByRef Table_2 As DataTable, ByVal Pfad_2 As String)
        Dim i, j As Integer
        Dim newr As DataRow
        Dim flagfound As Boolean

        'Datenulen für die einizelnen Tabllen
        Table_1.Columns.Add("Deutsch")
        Table_1.Columns.Add("Stichwörter")
        Table_1.Columns.Add("Schwedisch")

        'binden der Tabelle an ihre Viewstelle
        ViewTables = New DataView(Table_1)
        grdInvert.DataSource = ViewTables
        Try
            Dim fs1 As New System.IO.FileStream(Pfad_1, FileMode.Open, FileAccess.Read)
            Dim sr1 As New StreamReader(fs1)
            Do
                If sr1.ReadLine = "$" Then
                    newr = Table_1.NewRow
                    newr.Item(0) = sr1.ReadLine
                    newr.Item(1) = sr1.ReadLine
                    newr.Item(2) = sr1.ReadLine
                    Table_1.Rows.Add(newr)
                ElseIf sr1.ReadLine = "" Then
                    Exit Do
                End If
            Loop
            sr1.Close()
        Catch FnF As IO.FileNotFoundException
            MsgBox("Fehler beim Einlesen der ersten Tabelle.")
            Return
        End Try

        Table_2.Columns.Add("Deutsch")
        Table_2.Columns.Add("Stichwörter")
        Table_2.Columns.Add("Schwedisch")
        Try
            Dim fs2 As New System.IO.FileStream(Pfad_2, FileMode.Open, FileAccess.Read)
            Dim sr2 As New StreamReader(fs2)
            Do
                If sr2.ReadLine = "$" Then
                    newr = Table_2.NewRow
                    newr.Item(0) = sr2.ReadLine
                    newr.Item(1) = sr2.ReadLine
                    newr.Item(2) = sr2.ReadLine
                    Table_2.Rows.Add(newr)
                ElseIf sr2.ReadLine = "" Then
                    Exit Do
                End If
            Loop
            sr2.Close()
        Catch FnF As IO.FileNotFoundException
            MsgBox("Fehler beim Einlesen der zweiten Tabelle.")
            Return
        End Try

        'synchronisiern 
        'Für jeden Eintrag der 2. Tabelle muss in der 1. Tabelle geprüft werden, ob dieser schon vorhanden ist.
        For i = 0 To Table_2.Rows.Count - 1
            flagfound = False
            ' The row is built from Table_1 before the search, so it can be appended as it is when
            ' nothing matches.
            newr = Table_1.NewRow
            newr.Item(0) = Table_2.Rows(i).Item(0)
            newr.Item(1) = Table_2.Rows(i).Item(1)
            newr.Item(2) = Table_2.Rows(i).Item(2)
            ' The bound is read again for each Table_2 row, so rows appended earlier are searched
            ' too. A repeated German word in Table_2 therefore overwrites the row it added before
            ' instead of adding a second one.
            For j = 0 To Table_1.Rows.Count - 1
                ' Only column 0 is matched. Table_1 ("Haus","Haus","hus") with Table_2
                ' ("Haus","Gebäude","hus") becomes ("Haus","Gebäude","hus"); a Table_2 word with
                ' no match is appended.
                If newr(0) = Table_1.Rows(j).Item(0) Then
                    flagfound = True
                    'wenn der Eintrag in der 1. Tabelle gefunden wurde, soll der Eintrag gleich der 2. Tabelle werden. (sollte keine neue Datenstruktur benötigen)
                    Table_1.Rows(j).Item(0) = newr(0)
                    Table_1.Rows(j).Item(1) = newr(1)
                    Table_1.Rows(j).Item(2) = newr(2)
                    Exit For
                End If
            Next j
            'wenn der Eintrag nicht in der 1. Tabelle gefunden wurde, wir dieser hinzugefügt.
            If flagfound = False Then
                Table_1.Rows.Add(newr)
            End If
        Next
    End Sub

End Class
