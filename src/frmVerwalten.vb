' Shows a dictionary in the grid grdTabelle, with two language boxes and a keyword box above it,
' and lets the user add and remove entries. Typing in the first box selects the first row starting
' with that text, and moving the grid's current row copies that row into the boxes; these two
' handlers trigger each other, so the typing handler restores its own text afterwards. Adding and
' removing change WB and the shared WordCounter, which the count label mirrors, and OK saves
' through Write_WB only when MasterVersion is set. Outside the master version the form is
' browse-only. CurTxtBox, set whenever a box gets focus, tells the special-character buttons which
' box to insert into.
Imports System.Windows.Forms
Public Class frmVerwalten

  Private Sub frmVerwalten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call Sprache_Einstellen_Verwalten()
    ' In the master version only the special-character buttons can be hidden, by an option.
    ' Otherwise they are always hidden, the editing buttons are hidden and the boxes are locked
    ' and skipped by Tab. Hiding the buttons also moves the count labels up and shrinks the form.
    If MasterVersion Then
      If Optionen.AnzeigeSonderz = False Then
        cmdAO.Visible = False
        cmdAE.Visible = False
        cmdOE.Visible = False
        cmdUE.Visible = False
        cmdSZ.Visible = False
        lblBeschrAnzEintr.Top = 270
        lblAnzEintr.Top = 270
        Me.Height = 318
      End If
    Else
      cmdAO.Visible = False
      cmdAE.Visible = False
      cmdOE.Visible = False
      cmdUE.Visible = False
      cmdSZ.Visible = False
      lblBeschrAnzEintr.Top = 270
      lblAnzEintr.Top = 270
      Me.Height = 318
      cmdEntfernen.Visible = False
      cmdHinzufg.Visible = False
      cmdInvert.Visible = False
      txtSprache_1.ReadOnly = True
      txtSprache_2.ReadOnly = True
      txtStichw_1.ReadOnly = True
      txtSprache_1.TabStop = False
      txtSprache_2.TabStop = False
      txtStichw_1.TabStop = False
    End If
    grdTabelle.DataSource = ViewWB
    ' The closing bracket pairs with the "(" that ends the label text set in
    ' Sprache_Einstellen_Verwalten.
    lblAnzEintr.Text = WordCounter & ")"
  End Sub

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    ' Only this button writes the dictionary back. Closing the window any other way skips the
    ' write, even after adding or removing entries.
    If MasterVersion Then Write_WB(Optionen.Woerterb)
    Me.Close()
  End Sub

  Private Sub cmdHinzufg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHinzufg.Click
    'Prüfen, ob ein notwendiger Eintrag fehlt
    Dim NewRow As DataRow
    If txtSprache_1.Text = "" Or txtSprache_2.Text = "" Or txtStichw_1.Text = "" Then
      txtSprache_1.Focus()
      Exit Sub
    Else
      ' The duplicate check compares all three boxes with the grid's current row only. It stops
      ' the row just copied into the boxes from being added again. An equal entry elsewhere in the
      ' table is still added.
      If grdTabelle.CurrentCell.RowNumber >= 0 Then
        If grdTabelle(grdTabelle.CurrentCell.RowNumber, 0) = txtSprache_1.Text And grdTabelle(grdTabelle.CurrentCell.RowNumber, 1) = txtStichw_1.Text And grdTabelle(grdTabelle.CurrentCell.RowNumber, 2) = txtSprache_2.Text Then
          txtSprache_1.Focus()
          Exit Sub
        End If
      End If
    End If
    NewRow = WB.NewRow
    NewRow(0) = txtSprache_1.Text
    NewRow(1) = txtStichw_1.Text
    NewRow(2) = txtSprache_2.Text
    WB.Rows.Add(NewRow)
    ' WordCounter is adjusted by hand on each add and remove, never recounted, so it must change
    ' together with every change to WB.
    WordCounter = WordCounter + 1
    txtSprache_1.Text = ""
    txtStichw_1.Text = ""
    txtSprache_2.Text = ""
    txtSprache_1.Focus()
    lblAnzEintr.Text = WordCounter & ")"
  End Sub
  Private Sub cmdEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntfernen.Click
    Dim i As Integer
    Dim NewRow As DataRow

    ' Deletion needs the current row to be selected as well as current, so a bare cell click
    ' elsewhere does not delete. An empty table has no row to read or select.
    If grdTabelle.CurrentCell.RowNumber >= 0 And grdTabelle.CurrentCell.RowNumber < ViewWB.Count AndAlso grdTabelle.IsSelected(grdTabelle.CurrentCell.RowNumber) = True Then
      NewRow = WB.NewRow
      ' The values are copied before the current row is moved, because moving it raises
      ' CurrentCellChanged and would make the grid report the neighbouring row. NewRow only holds
      ' these values and is never added to WB.
      NewRow(0) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 0)
      NewRow(1) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 1)
      NewRow(2) = grdTabelle(grdTabelle.CurrentCell.RowNumber, 2)
      ' Mono's DataGrid keeps its current row on the index of a removed last row and reads past
      ' the end of the list on its next move, so the current row is moved back first.
      If grdTabelle.CurrentRowIndex = ViewWB.Count - 1 And ViewWB.Count > 1 Then grdTabelle.CurrentRowIndex = ViewWB.Count - 2
      ' Rows are matched on the first and third column only. The first WB row that matches is
      ' removed, so if two entries differ only in the keyword, the one removed may not be the one
      ' selected.
      For i = 0 To WB.Rows.Count - 1
        If NewRow(0) = WB.Rows(i).Item(0) And NewRow(2) = WB.Rows(i).Item(2) Then
          WB.Rows.Remove(WB.Rows(i))
          txtSprache_1.Text = ""
          txtStichw_1.Text = ""
          txtSprache_2.Text = ""
          txtSprache_1.Focus()
          WordCounter = WordCounter - 1
          lblAnzEintr.Text = WordCounter & ")"
          ' The loop bound was fixed before the removal, so the loop must stop here or it would
          ' index past the shortened row collection.
          Exit For
        End If
      Next i
    Else
      txtSprache_1.Focus()
    End If
  End Sub
  ''' <summary>
  ''' Clicking the button does not tell which box to insert into, so CurTxtBox, set by the boxes'
  ''' GotFocus handlers, names it. If no box has had focus yet, Case Else inserts nothing.
  ''' </summary>
  Private Sub cmdAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAO.Click
    Select Case CurTxtBox
      Case "txtSprache_1"
        Call Symbol_Einfuegen("å", txtSprache_1)
      Case "txtStichw_1"
        Call Symbol_Einfuegen("å", txtStichw_1)
      Case "txtSprache_2"
        Call Symbol_Einfuegen("å", txtSprache_2)
      Case Else
    End Select
  End Sub

  Private Sub cmdAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAE.Click
    Select Case CurTxtBox
      Case "txtSprache_1"
        Call Symbol_Einfuegen("ä", txtSprache_1)
      Case "txtStichw_1"
        Call Symbol_Einfuegen("ä", txtStichw_1)
      Case "txtSprache_2"
        Call Symbol_Einfuegen("ä", txtSprache_2)
      Case Else
    End Select
  End Sub

  Private Sub cmdOE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOE.Click
    Select Case CurTxtBox
      Case "txtSprache_1"
        Call Symbol_Einfuegen("ö", txtSprache_1)
      Case "txtStichw_1"
        Call Symbol_Einfuegen("ö", txtStichw_1)
      Case "txtSprache_2"
        Call Symbol_Einfuegen("ö", txtSprache_2)
      Case Else
    End Select
  End Sub

  Private Sub cmdUE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUE.Click
    Select Case CurTxtBox
      Case "txtSprache_1"
        Call Symbol_Einfuegen("ü", txtSprache_1)
      Case "txtStichw_1"
        Call Symbol_Einfuegen("ü", txtStichw_1)
      Case "txtSprache_2"
        Call Symbol_Einfuegen("ü", txtSprache_2)
      Case Else
    End Select
  End Sub

  Private Sub cmdSZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSZ.Click
    Select Case CurTxtBox
      Case "txtSprache_1"
        Call Symbol_Einfuegen("ß", txtSprache_1)
      Case "txtStichw_1"
        Call Symbol_Einfuegen("ß", txtStichw_1)
      Case "txtSprache_2"
        Call Symbol_Einfuegen("ß", txtSprache_2)
      Case Else
    End Select
  End Sub

  Private Sub txtSprache_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSprache_1.TextChanged
    Dim I As Integer
    Dim StelleCursor As String
    Call Kontr_Verbot_Zeichen(txtSprache_1)
    StelleCursor = txtSprache_1.Text
    ' All rows are unselected first, so at most one row is highlighted afterwards and an empty box
    ' leaves none.
    For I = 0 To ViewWB.Count - 1
      grdTabelle.UnSelect(I)
    Next I
    For I = 0 To ViewWB.Count - 1
      ' InStr returning 1 means a prefix match. Typing "hu" selects the first row whose first
      ' column starts with "hu", such as "hus".
      If txtSprache_1.Text <> "" And InStr(grdTabelle(I, 0), txtSprache_1.Text) = 1 Then
        grdTabelle.Select(I)
        ' Setting CurrentRowIndex raises CurrentCellChanged, which overwrites this box with the
        ' full row value, and under Mono moves the focus into the grid. The box therefore gets the
        ' focus back, the typed prefix is put back from StelleCursor and the caret moved to its
        ' end, so that typing goes on in the box. Mono's DataGrid raises it even for the row
        ' already current, so it is set only when the row changes.
        If grdTabelle.CurrentRowIndex <> I Then
          grdTabelle.CurrentRowIndex = I
          txtSprache_1.Focus()
        End If
        txtSprache_1.Text = StelleCursor
        txtSprache_1.SelectionStart = Len(txtSprache_1.Text)
        ' The other two boxes are filled from the matched row, so Add or Remove can act on it
        ' straight away.
        txtStichw_1.Text = grdTabelle(I, 1)
        txtSprache_2.Text = grdTabelle(I, 2)
        Exit For
      End If
    Next I

  End Sub

  Private Sub txtStichw_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStichw_1.TextChanged
    Call Kontr_Verbot_Zeichen(txtStichw_1)
  End Sub

  Private Sub txtSprache_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSprache_2.TextChanged
    Call Kontr_Verbot_Zeichen(txtSprache_2)
  End Sub

  Private Sub txtSprache_1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSprache_1.GotFocus
    CurTxtBox = "txtSprache_1"
  End Sub

  Private Sub txtStichw_1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStichw_1.GotFocus
    CurTxtBox = "txtStichw_1"
  End Sub

  Private Sub txtSprache_2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSprache_2.GotFocus
    CurTxtBox = "txtSprache_2"
  End Sub

  Private Sub grdTabelle_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTabelle.CurrentCellChanged
    Dim X As Integer
    X = grdTabelle.CurrentCell.RowNumber
    txtSprache_1.Text = CStr(grdTabelle.Item(X, 0))
    txtStichw_1.Text = CStr(grdTabelle.Item(X, 1))
    txtSprache_2.Text = CStr(grdTabelle.Item(X, 2))
    ' The row is selected as well as made current, because cmdEntfernen_Click deletes only a row
    ' that is both.
    grdTabelle.Select(X)
  End Sub

  ''' <summary>
  ''' Each pass removes only the first "$" and the first line feed. Setting Text raises TextChanged
  ''' again, which calls this routine again until none remain. Example: "a$b" has the "$" at
  ''' position 2, giving "a" + "b" = "ab" with the caret at index 1.
  ''' </summary>
  Sub Kontr_Verbot_Zeichen(ByRef txtbox As System.Windows.Forms.TextBox)
    ' Überprüft Einträge auf Verbotene Zeichen
    Dim stelle As Integer
    Dim verb(1) As String, i As Integer
    verb(0) = "$"
    verb(1) = Chr(10)
    For i = 0 To UBound(verb)
      stelle = InStr(txtbox.Text, verb(i))
      If stelle > 0 Then
        txtbox.Text = txtbox.Text.Substring(0, stelle - 1) + txtbox.Text.Substring(stelle, Len(txtbox.Text) - stelle)
        txtbox.SelectionStart = stelle - 1
        txtbox.SelectionLength = 0
      End If
    Next i
  End Sub
  Sub Symbol_Einfuegen(ByVal Symbol As String, ByRef txtBox As System.Windows.Forms.TextBox)
    Dim TempString As String
    ' The text is split at the caret and the symbol goes between the parts. Any selected text
    ' stays and ends up after the symbol. Example: "Mal" with the caret at 1 and "ä" gives "Mäal"
    ' with the caret at 2.
    TempString = txtBox.Text.Substring(0, txtBox.SelectionStart)
    TempString = TempString & Symbol
    Dim TempString2 As String
    TempString2 = txtBox.Text.Substring(txtBox.SelectionStart, Len(txtBox.Text) - txtBox.SelectionStart)
    txtBox.Text = TempString & TempString2
    ' Focus is returned to the box because clicking the symbol button took it away, and the caret
    ' is then placed just after the inserted symbol.
    txtBox.Focus()
    txtBox.SelectionStart = Len(TempString)
    txtBox.SelectionLength = 0
  End Sub
  'TEXT DER NUTZERERKENNUNG ENTSPRECHEND EINSTELLEN
  Sub Sprache_Einstellen_Verwalten()
    ' Swedish labels are used only for "schwedisch"; any other setting gets German. The dictionary
    ' "Se_De" decides which language labels the first box, so the labels follow the dictionary's
    ' direction.
    If Optionen.Sprache = "schwedisch" Then
      Me.Text = "Visa Ordbok"
      lblStichw.Text = "Sökbegrepp..."
      If Optionen.Woerterb = "Se_De" Then
        lblSprache_1.Text = "Svenska:"
        lblSprache_2.Text = "Tyska:"
      Else
        lblSprache_1.Text = "Tyska:"
        lblSprache_2.Text = "Svenska:"
      End If
      cmdEntfernen.Text = "Radera"
      cmdHinzufg.Text = "Tillägga"
      lblBeschrAnzEintr.Text = "(Antal ord"
    Else
      Me.Text = "Wörterbuch anzeigen"
      lblStichw.Text = "Stichwörter..."
      If Optionen.Woerterb = "Se_De" Then
        lblSprache_1.Text = "Schwedisch:"
        lblSprache_2.Text = "Deutsch:"
      Else
        lblSprache_1.Text = "Deutsch:"
        lblSprache_2.Text = "Schwedisch:"
      End If
      cmdEntfernen.Text = "Entfernen"
      cmdHinzufg.Text = "Hinzufügen"
      lblBeschrAnzEintr.Text = "(Anzahl Einträge"
    End If
  End Sub

  Private Sub cmdInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvert.Click
    ' The invert dialog opens only for the "Se_De" dictionary; for any other one the button does
    ' nothing.
    If Optionen.Woerterb = "Se_De" Then
      Dim Form As New frmInvert
      Form.ShowDialog()
    End If
  End Sub

  Private Sub grdTabelle_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles grdTabelle.Navigate

  End Sub
End Class
