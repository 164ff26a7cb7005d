' Edits the vertex coordinates of the land or building entity selected in lstEntities through the
' dgCoords grid, and saves or deletes them in _cpfile.Points. The caption of btDelEntity is the
' shared mode flag: "Salveaza" means editing is in progress, so that button validates and saves
' and tabOptions_Selecting keeps the user on the tab. "Sterge" means viewing, so the button
' deletes. A save rewrites all point rows of the entity and then builds a new PolygonGDI. That
' polygon replaces the matching element in VIEWMAP.Elements, or is added if none matches. Pasting,
' copying and the popup menu all work on the grid. The RowsAdded and RowsRemoved handlers renumber
' column 0 after every change, including the rebuild that a paste performs.
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Stari"

#Region "Control Handlers"

    ''' <summary>
    ''' Two actions share this button, chosen by its caption. In save mode it checks the grid,
    ''' replaces the stored points and redraws the entity. In delete mode it removes the entity's
    ''' stored points after a confirmation. Both paths, and any other caption, end with RefreshAll
    ''' and VIEWMAP.Refresh, but an early Exit Sub skips those calls.
    ''' </summary>
    Private Sub btDeleteEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelEntity.Click

        If btDelEntity.Text = "Salveaza" Then


            '******************************************************************************
            '**** Salvare coordonate introduse pentru o entitate (construcție sau teren) ***
            '******************************************************************************

#Region "VERIFICARI"

            '*** verificare daca s-au introdus cel putin trei puncte pentru înscrirea pe contur

            If dgCoords.Rows.Count <= 2 Then
                MsgBox("Ati introdus doar doua puncte de coordonate pentru entitatea " & lstEntities.SelectedItem & _
                ". Introduceþi minim trei puncte pe contur", MsgBoxStyle.Critical, "Introducere\Editare coordonate")
                ' Each check that fails before the caption is reset leaves "Salveaza" on the
                ' button, so the grid stays editable and the user can correct the points.
                Exit Sub
            End If

            '*** urmeaza validarea coordonatelor după ce s-au încărcat toate punctele

            For Each row As DataGridViewRow In dgCoords.Rows
                ' Only rows that carry a point number in cell 0 are range-checked. Both X (cell 1)
                ' and Y (cell 2) must lie in 100000..1200000 inclusive; for example X = 450000.5
                ' with Y = 99999 is rejected because of Y.
                If Not row.Cells(0).Value Is Nothing Then
                    If Not (row.Cells(1).Value >= 100000 And row.Cells(1).Value <= 1200000) Or _
                        Not (row.Cells(2).Value >= 100000 And row.Cells(2).Value <= 1200000) Then
                        MsgBox("Coordonatele introduse pentru aceasta entitate grafica sunt in afara domeniului de definire al Romaniei", MsgBoxStyle.Critical, "Input incorect")
                        Exit Sub
                    End If
                End If
            Next row


            '*** verificari daca punctele introduse sunt coliniare

            Dim _xvalues As New ArrayList
            Dim _yvalues As New ArrayList
            Dim i As Integer

            ' X and Y are collected in grid order, skipping the new-entry row, so Area sees the
            ' vertices in the same order in which they will be stored.
            For i = 0 To dgCoords.Rows.Count - 1
                If Not dgCoords.Rows(i).IsNewRow Then
                    _xvalues.Add(dgCoords.Rows(i).Cells(1).Value)
                    _yvalues.Add(dgCoords.Rows(i).Cells(2).Value)
                End If
            Next

            ' Area's result is rounded to a whole number before the test, so any outline whose
            ' value rounds to 0 counts as collinear. For example, 0.4 is rejected and 0.6 is kept.
            If Math.Round(Area(_xvalues, _yvalues)) = 0 Then
                MsgBox("Punctele introduse sunt coliniare! Verificati coordonatele introduse sau mai adaugati altele noi.", MsgBoxStyle.Critical, "Introducere\Editare coordonate")
                Exit Sub
            End If

            '*** verificari daca punctele introduse sunt identice in serie

            Dim _identical As Boolean = False

            ' Each row is compared with the row after it on both X and Y. The loop stops at the
            ' first equal pair, and the last row is skipped because it has no successor.
            For i = 0 To dgCoords.Rows.Count - 1
                If Not dgCoords.Rows(i).IsNewRow Then
                    If Not i = dgCoords.Rows.Count - 1 Then
                        If dgCoords.Rows(i).Cells(1).Value = dgCoords.Rows(i + 1).Cells(1).Value And _
                            dgCoords.Rows(i).Cells(2).Value = dgCoords.Rows(i + 1).Cells(2).Value Then
                            _identical = True
                            Exit For
                        End If
                    End If
                End If
            Next

            If _identical Then
                ' Answering Yes goes on with the save. The write loop below drops the earlier
                ' point of each equal consecutive pair, so if points 3 and 4 match, only point 4
                ' is stored.
                Dim res As MsgBoxResult = MsgBox("In punctele introduse exista serii consecutive identice. Corectati coordonatele introduse. Unul dintre punctele identice nu se va salva. Continuati salvarea ?", _
                    MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Introducere\Editare coordonate")
                If res = MsgBoxResult.No Then Exit Sub
            End If
#End Region

            ' From here on the save is committed: the button returns to delete mode and the grid
            ' is locked before the data is rewritten.
            btDelEntity.Text = "Sterge"
            ReadOnlyGrid(True)

            ' This is the list text before the first space. It is used at the end to reselect the
            ' same entry after PopulateElementsList rebuilds the list.
            Dim entity As String = Split(lstEntities.Text, " ")(0)
            Dim polyg As PolygonGDI
            Dim points As PointsGDI

            If dgCoords.Rows.Count > 0 Then
                polyg = New PolygonGDI
                points = New PointsGDI

                '*** stergere puncte

                If InStr(UCase(lstEntities.SelectedItem.ToString), "TEREN") > 0 Then
                    ' Land points are keyed by IMMOVABLEID = currentlandid. All of them are
                    ' removed first, so a save replaces the outline instead of appending to it.
                    Dim puncte() As DataRow = _cpfile.Points.Select("IMMOVABLEID = " & currentlandid)

                    For k As Integer = 0 To puncte.Length - 1
                        _cpfile.Points.Rows.Remove(puncte(k))
                    Next
                Else
                    ' BUILDNO comes from the list text up to and including the first space, with
                    ' "C" removed. For "C2 Casa", Strings.Left gives "C2 " and Replace gives "2 ",
                    ' so the filter ends "BUILDNO=2 ". The first matching building's BUILDINGID
                    ' keys the points, and indexing (0) throws if no building matches.
                    Dim puncte() As DataRow = _cpfile.Points.Select("BUILDINGID = " & _
                    DirectCast(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & _
                        Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", ""))(0), CPXML.BuildingRow).BUILDINGID)

                    For k As Integer = 0 To puncte.Length - 1
                        _cpfile.Points.Rows.Remove(puncte(k))
                    Next
                End If

                '*******************************************************
                '***** scriere puncte in CPFILE.XML ********************
                for i = 0 to dgCoords.rows.count - 1
                    ' The uncommitted new-entry row at the bottom of the grid is never written.
                    if not dgcoords.rows(i).isnewrow then

                        dim egalCuUrmatorul as Boolean = False

                        ' This is the same successor test as in the checks above. When a point
                        ' equals the next one, only the later of the two is kept.
                        If Not i = dgCoords.Rows.Count - 1 Then
                            If dgCoords.Rows(i).Cells(1).Value = dgCoords.Rows(i + 1).Cells(1).Value And _
                                dgCoords.Rows(i).Cells(2).Value = dgCoords.Rows(i + 1).Cells(2).Value Then
                                egalCuUrmatorul = True
                            End If
                        End If

                        If egalCuUrmatorul = False then

                            dim row as CPXML.PointsRow = _cpfile.Points.NewPointsRow()

                            Dim point As New PointGDI()
                            ' The stored NO is the grid number from cell 0, which renumbering
                            ' keeps at 1..n. Skipping a duplicate therefore leaves a gap: with
                            ' points 1 to 4, where 2 equals 3, the stored numbers are 1, 3 and 4.
                            point.No = dgCoords.Rows(i).Cells(0).Value.ToString
                            point.X = CDbl(dgCoords.Rows(i).Cells(1).Value)
                            point.Y = CDbl(dgCoords.Rows(i).Cells(2).Value)
                            points.Add(point)

                            ' Land or building is decided by "TEREN" appearing anywhere in the
                            ' upper-cased list text. The same test is repeated for styling below.
                            If InStr(UCase(lstEntities.SelectedItem.ToString), "TEREN") > 0 Then
                                row.IMMOVABLEID=currentlandid 
                            Else
                                ' This uses the same BUILDNO lookup as the deletion above, so the
                                ' new rows get the BUILDINGID whose points were just removed.
                                row.BUILDINGID=ctype(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & replace(Strings.Left( lstEntities.SelectedItem,inStr( lstEntities.SelectedItem, " ")),"C",""))(0),CPXML.BuildingRow).BUILDINGID 
                            End If
                            row.NO=point.No 
                            row.X=point.X 
                            row.Y=point.Y 

                            ' The row is appended to the Points table only after all of its key
                            ' and coordinate fields are set.
                            _cpfile.Points.AddPointsRow(row)
                        End If
                    End If
                next i
                '*******************************************************

                ' adaugarea punctelor in 

                polyg.Points = points
                polyg.LineWidth = 2
                polyg.PointColor = Brushes.Blue
                polyg.HighLightColor = Color.Orange
                polyg.PointDiameter = 6
                polyg.ShowVertex = True

                ' Land outlines are drawn in green and building outlines in blue. Both use the
                ' vertex and highlight styling set just above.
                If InStr(UCase(lstEntities.SelectedItem.ToString), "TEREN") > 0 Then
                    polyg.LineColor = Color.Green
                    polyg.Name = "Teren"
                    polyg.ID = currentlandid
                    polyg.Type = PolygonType.Teren
                    polyg.IsNew = _cpfile.Land.FindByLANDID(currentlandid).ISNEW

                    ' The loop looks for an existing land polygon with this ID and replaces it in
                    ' place. Every element is cast to PolygonGDI, so a different element type
                    ' would make CType throw.
                    For i = 0 To VIEWMAP.Elements.Count - 1
                        If CType(VIEWMAP.Elements(i), PolygonGDI).Type = PolygonType.Teren And CType(VIEWMAP.Elements(i), PolygonGDI).ID = currentlandid Then
                            VIEWMAP.Elements(i) = polyg
                            Exit For
                        End If
                    Next

                    ' When no element matched, the For loop ends with i equal to Count, which
                    ' triggers the append. For example, with 3 elements and no match, i is 3,
                    ' which is greater than 2.
                    If i > VIEWMAP.Elements.Count - 1 Then
                        VIEWMAP.Elements.Add(polyg)
                    End If
                    ' The measured area stored on the land row is the polygon's area rounded to
                    ' areadecimals places. txtTechArea shows it below.
                    _cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA = Math.Round(polyg.Area, areadecimals)

                    VIEWMAP.SetTransform()
                Else
                    polyg.LineColor = Color.Blue
                    polyg.ID = CType(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", ""))(0), CPXML.BuildingRow).BUILDINGID

                    polyg.Type = PolygonType.Cladire
                    polyg.IsNew = _cpfile.Land.FindByLANDID(currentlandid).ISNEW
                    polyg.IsLegal = CType(_cpfile.Building.Select("LANDID=" & currentlandid & "AND BUILDNO=" & Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", ""))(0), CPXML.BuildingRow).ISLEGAL

                    ' This is the same replace-or-append search as for land, matching on the
                    ' Cladire type and the building's BUILDINGID.
                    For i = 0 To VIEWMAP.Elements.Count - 1
                        If CType(VIEWMAP.Elements(i), PolygonGDI).Type = PolygonType.Cladire And CType(VIEWMAP.Elements(i), PolygonGDI).ID = CType(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", ""))(0), CPXML.BuildingRow).BUILDINGID Then
                            VIEWMAP.Elements(i) = polyg
                            Exit For
                        End If
                    Next

                    If i > VIEWMAP.Elements.Count - 1 Then
                        VIEWMAP.Elements.Add(polyg)
                    End If

                    VIEWMAP.SetTransform()
                    PopulateElementsList()
                End If
            End If

            ' This restores the viewing state of the controls: the list, add and edit are enabled,
            ' and exit is hidden. btExitEntity_Click restores the same set.
            ReadOnlyGrid(True)
            lstEntities.Enabled = True
            btAddEntity.Enabled = True
            btEditEntity.Enabled = True
            btEditEntity.Visible = True
            btExitEntity.Visible = False

            PopulateElementsList()

            ' For these two operation types the technical area box repeats the land's measured
            ' area, rounded to a whole number.
            If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                txtTechArea.Text = Math.Round(_cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA).ToString()
            End If

            ' FindString selects the first item that starts with the saved prefix. It returns -1
            ' when nothing matches, which leaves no entity selected.
            lstEntities.SelectedIndex = lstEntities.FindString(entity)

        ElseIf btDelEntity.Text = "Sterge" Then
            '******************************************************
            '****** procedura de stergere coordonate entitate (teren/construcție) **
            '******************************************************
            If lstEntities.Items.Count = 0 Then Exit Sub
            ' Without a selected entity there is nothing to delete.
            If lstEntities.SelectedIndex < 0 Then Exit Sub

            ' Only the point rows are deleted. The Land or Building row itself stays in _cpfile.
            If InStr(UCase(lstEntities.SelectedItem.ToString), "TEREN") > 0 Then

                'stergem doar punctele din tabela points

                ' 1. punctele de teren

                Dim res As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa stergeti coordonatele asociate terenului ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Informatie")
                If res = MsgBoxResult.Yes Then

                    ' The points are matched by IMMOVABLEID, the same key the save path writes for
                    ' land.
                    Dim puncte() As DataRow = _cpfile.Points.Select("IMMOVABLEID = " & currentlandid)

                    For k As Integer = 0 To puncte.Length - 1
                        _cpfile.Points.Rows.Remove(puncte(k))
                    Next

                    PopulateElementsList()
                    VIEWMAP.Invalidate()
                End If
            Else

                Dim res As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa stergeti coordonatele constructiei " & lstEntities.Text & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Informatie")
                If res = MsgBoxResult.Yes Then

                    ' This is the same BUILDNO lookup as in the save path; it throws if the listed
                    ' building has no row.
                    Dim row As CPXML.BuildingRow = DirectCast(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", ""))(0), CPXML.BuildingRow)

                    ' 2. punctele de cladire
                    Dim puncte() As DataRow = _cpfile.Points.Select("BUILDINGID=" & row.BUILDINGID)

                    ' Select returns an array of rows, so removing them from the table while
                    ' iterating over that array does not disturb the loop.
                    For Each pointRow As DataRow In puncte
                        _cpfile.Points.RemovePointsRow(CType(pointRow, CPXML.PointsRow))
                    Next

                    PopulateElementsList()
                    VIEWMAP.Invalidate()
                End If
            End If

        End If

        ' This runs after a completed save or delete, and also when the delete confirmation is
        ' answered No.
        RefreshAll()
        VIEWMAP.Refresh()

    End Sub

    ''' <summary>
    ''' Entries that cannot be converted in the X (1) or Y (2) column get a message naming the point
    ''' from cell 0. Other columns get no message. Because the handler sets e.Cancel, the grid's own
    ''' error dialog is not shown.
    ''' </summary>
    Private Sub dgCoords_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgCoords.DataError

        dgCoords.ShowRowErrors = True
        dgCoords.ShowCellErrors = True

        If e.ColumnIndex = 1 Then
            MsgBox("Valoarea introdusa pentru coordonata X a punctului " & dgCoords.Rows(e.RowIndex).Cells(0).Value & " nu este o valoare numerica.", MsgBoxStyle.Exclamation, "Informatie")
        ElseIf e.ColumnIndex = 2 Then
            MsgBox("Valoarea introdusa pentru coordonata Y a punctului " & dgCoords.Rows(e.RowIndex).Cells(0).Value & " nu este o valoare numerica.", MsgBoxStyle.Exclamation, "Informatie")
        End If

        e.Cancel = True
    End Sub

    Private Sub dgDeeds_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgDeeds.DataError, dgIndividualUnit.DataError
        ' A combo value missing from its list is shown without the grid's error dialog.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Mono begins editing on a right click on the current cell, which leaves the grid broken once
    ''' the popup's paste clears it, and on Ctrl+V, which then never reaches dgCoords_KeyUp; .NET
    ''' begins on neither.
    ''' </summary>
    Private Sub dgCoords_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgCoords.CellBeginEdit
        ' The mouse and modifier state is read live, so editing is refused whenever the right
        ' button or Ctrl is held at the moment the edit would begin.
        e.Cancel = Control.MouseButtons = Windows.Forms.MouseButtons.Right Or (Control.ModifierKeys And Keys.Control) = Keys.Control
    End Sub

    Private Sub dgCoords_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgCoords.MouseUp
        ' The popup opens at the click point, given in grid coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right Then popupCoordonate.Show(dgCoords, e.Location)
    End Sub

    Private Sub mnuInserareCoord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInserareCoord.Click
        ' The menu paste feeds a synthetic Ctrl+V into the key handler, so both routes go through
        ' the same read-only and clipboard checks.
        dgCoords_KeyUp(dgCoords, New KeyEventArgs(Keys.Control Or Keys.V))
    End Sub

    ''' <summary>
    ''' One line per point, X and Y separated by a tab and lines ended by CRLF: the text that Ctrl+V
    ''' in dgCoords reads back.
    ''' </summary>
    Private Sub mnuCopiazaCoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopiazaCoor.Click
        ' For example, two points give "450000.1<tab>300000.2<CRLF>450010.5<tab>300020.0<CRLF>",
        ' which the paste parser splits back into rows.
        Dim textClipboard As String = ""
        For Each row As DataGridViewRow In dgCoords.Rows
            If Not row.IsNewRow Then textClipboard = textClipboard & row.Cells(1).Value & vbTab & row.Cells(2).Value & vbCrLf
        Next
        ' The clipboard takes no empty text.
        If textClipboard <> "" Then Clipboard.SetText(textClipboard)
    End Sub

    ''' <summary>
    ''' Deleting is refused while the grid is read-only, and also for the uncommitted new-entry row.
    ''' </summary>
    Private Sub mnuStergePctCoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStergePctCoor.Click
        ' RowsRemoved renumbers the points that remain.
        If Not dgCoords.ReadOnly AndAlso Not dgCoords.CurrentRow.IsNewRow Then dgCoords.Rows.Remove(dgCoords.CurrentRow)
    End Sub

    ''' <summary>
    ''' Ctrl+V pastes clipboard lines into the grid at the current row, and F2 adds an empty row.
    ''' </summary>
    Private Sub dgCoords_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgCoords.KeyUp
        ' Any exception ends the handler with a message. One raised after the grid was cleared leaves
        ' only the rows added so far.
        Try
            If e.Control And e.KeyCode = Keys.V Then

                '*** PASTE FROM EXCEL

                '*** Pentru fisierele .CSV se presupune pentru coordonate punct o singura data de separare
                '*** Pentru fisierele .XLS se presupune un nr de doua coloane

                If Not dgCoords.ReadOnly Then

                    ' Clipboard content that is not text is ignored silently.
                    If Clipboard.ContainsText Then

                        Dim i As Integer
                        Dim textClipboard As String
                        Dim bucati() As String
                        Dim randNou() As String

                        textClipboard = Clipboard.GetText 'Obtine informatia din clipboard
                        ' Pasted lines are inserted starting at this index in the rebuilt grid,
                        ' pushing existing rows down. With the cursor on row 2 of 5 and three
                        ' lines pasted, they land at 2 to 4 and old rows 2 to 4 move to 5 to 7. If
                        ' no row is current, CurrentRow is Nothing and the Catch ends the
                        ' paste with a message.
                        i = dgCoords.CurrentRow.Index 'incepe adaugarea de la randul corespunzator pozitiei curent selectate

                        ' This is a snapshot of every committed row, taken before the grid is
                        ' cleared. Each non-empty cell goes through CDbl and the "#####0.000"
                        ' format, so 7 becomes "7.000". The number in cell 0 is reformatted too,
                        ' but renumbering overwrites it.
                        Dim randuriVechi As New ArrayList  'COnserva valorile text ale dgv

                        '*** Salveaza in arraylist datele existente in datagridview

                        For r As Integer = 0 To dgCoords.Rows.Count - 1
                            If Not dgCoords.Rows(r).IsNewRow Then
                                Dim row(dgCoords.ColumnCount) As String
                                For c As Integer = 0 To dgCoords.ColumnCount - 1
                                    If dgCoords.Rows(r).Cells(c).Value Is Nothing Then
                                        row(c) = ""
                                    Else
                                        row(c) = Format(CDbl(dgCoords.Rows(r).Cells(c).Value), "#####0.000")
                                    End If
                                Next
                                randuriVechi.Add(row)
                            End If
                        Next

                        ' The paste acts only when the text contains a carriage return. A single
                        ' line with no line ending changes nothing.
                        If InStr(textClipboard, vbCr) > 0 Then

                            Dim linii() As String = Split(textClipboard, vbCrLf)

                            '*** resetare datagridview

                            dgCoords.DataSource = Nothing
                            dgCoords.Rows.Clear()

                            For r As Integer = 0 To randuriVechi.Count - 1
                                Dim row() As String = CType(randuriVechi(r), String())
                                dgCoords.Rows.Add(row)
                            Next

                            ' The separator is the first entry of _setari.Delimitatori found in
                            ' the first non-blank line that contains any of them. A line with none
                            ' is skipped and the next line is tried. Once found, the separator is
                            ' used for every later line.
                            Dim separator As String = ""

                            For r = 0 To linii.Length - 1

                                If Trim(linii(r)) <> "" Then

                                    If separator = "" Then
                                        For Each s As String In _setari.Delimitatori
                                            If InStr(linii(r), s) > 0 Then
                                                bucati = Split(linii(r), s)

                                                Dim valori As New ArrayList

                                                ' Empty pieces are dropped, so a run of separators
                                                ' such as two tabs counts as one. Values are taken
                                                ' in order, so each line must begin with X and then
                                                ' Y.
                                                For k = 0 To bucati.Length - 1
                                                    If Not bucati(k) = "" Then
                                                        valori.Add(bucati(k))
                                                    End If
                                                Next

                                                ' The array has three slots (0..2). Slot 0 stays
                                                ' empty for renumbering to fill, and only the first
                                                ' two values go to X and Y. A line with one value
                                                ' leaves Y empty.
                                                randNou = New String(2) {}
                                                For k = 0 To valori.Count - 1
                                                    If k < 2 Then randNou(1 + k) = CStr(valori(k))
                                                Next

                                                ' Inserting at i and then advancing keeps the pasted
                                                ' lines in clipboard order ahead of the rows that
                                                ' were below the cursor.
                                                dgCoords.Rows.Insert(i, randNou)
                                                i = i + 1

                                                separator = s
                                                Exit For
                                            End If
                                        Next
                                    Else

                                        ' Later lines reuse the separator chosen from the first
                                        ' line, even if they contain a different delimiter.
                                        bucati = Split(linii(r), separator)

                                        Dim valori As New ArrayList

                                        For k = 0 To bucati.Length - 1
                                            If Not bucati(k) = "" Then
                                                valori.Add(bucati(k))
                                            End If
                                        Next

                                        randNou = New String(2) {}
                                        For k = 0 To valori.Count - 1
                                            If k < 2 Then randNou(1 + k) = CStr(valori(k))
                                        Next

                                        dgCoords.Rows.Insert(i, randNou)
                                        i = i + 1
                                    End If
                                End If

                            Next r
                            '**************************************
                        End If
                    End If
                End If

            End If

            ' F2 adds one empty row at the end, and RowsAdded gives it the next number.
            If e.KeyCode = Keys.F2 Then
                dgCoords.Rows.Add()
            End If

        Catch exp As Exception
            ' The message shows the exception text. Rows added before the failure stay in the
            ' grid.
            MsgBox("Lipirea coordonatelor nu a putut fi finalizata: " & exp.Message, MsgBoxStyle.Exclamation, "Informatie")
        End Try
    End Sub

    ''' <summary>
    ''' Renumbering after every add or remove keeps cell 0 at 1..n in grid order, overwriting any
    ''' number typed or pasted. The new row is skipped. A typed row is numbered on UserAddedRow:
    ''' Mono raises no RowsAdded for it, only UserAddedRow once it is committed.
    ''' </summary>
    Private Sub dgCoords_RowsAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCoords.RowsAdded, dgCoords.UserAddedRow
        For i As Integer = 0 To dgCoords.RowCount - 1
            If Not dgCoords.Rows(i).IsNewRow Then dgCoords.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Removal renumbers in the same way as adding, so deleting point 2 from points 1 to 4 leaves 1
    ''' to 3.
    ''' </summary>
    Private Sub dgCoords_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgCoords.RowsRemoved
        For i As Integer = 0 To dgCoords.RowCount - 1
            If Not dgCoords.Rows(i).IsNewRow Then dgCoords.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    Private Sub btExitEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExitEntity.Click
        ' If the cell being edited cannot be committed, CommitEdit returns False and editing
        ' continues. When the commit succeeds, the grid is left without writing anything to
        ' _cpfile.Points.
        If dgCoords.CommitEdit(DataGridViewDataErrorContexts.Commit) Then
            Dim entity As String = Split(lstEntities.Text, " ")(0)

            ReadOnlyGrid(True)
            lstEntities.Enabled = True
            btAddEntity.Enabled = True
            btEditEntity.Enabled = True
            btEditEntity.Visible = True
            btExitEntity.Visible = False
            ' Setting the caption back to "Sterge" ends edit mode, which also lets tabOptions
            ' change tabs again.
            btDelEntity.Text = "Sterge"

            PopulateElementsList()
            lstEntities.SelectedIndex = lstEntities.FindString(entity)
        End If
    End Sub

    Private Sub tabOptions_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabOptions.Selecting
        ' While coordinates are being edited the user stays on Date Grafice.
        If btDelEntity.Text = "Salveaza" Then e.Cancel = True
    End Sub

#End Region


#End Region

End Class
