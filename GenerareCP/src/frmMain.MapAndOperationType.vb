' Builds the map's polygon collection from the loaded CPXML dataset and keeps the form in step
' with it. RepopulateGraphic turns each Land row and its Building rows into PolygonGDI shapes and
' runs topology checks on them. RefreshAll and the operation-type combo handler pass its result
' and errors to VIEWMAP, while clearAll and NewFile reset the form and the dataset. Several paths
' read FileDescription.Rows(0), so the single description row created by NewFile must exist before
' they run. The legal-area text boxes pair a KeyDown/KeyPress filter, linked by the shared
' booInputIncorect flag, with KeyUp/Leave handlers that write the value into the current land row,
' and the entity menu handlers find a polygon by type and ID to filter, select or zoom to it.
Imports System.Runtime.InteropServices.Marshal
Imports System.Globalization
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one polygon for each Land row that has points and one for each Building with points,
    ''' in dataset order, and gathers topology errors into _errors. _errors is replaced by a new
    ''' collection rather than appended to. Because callers pass VIEWMAP.Errors, which is a
    ''' property, VB writes the new collection back to that property when the call returns.
    ''' </summary>
    Private Function RepopulateGraphic(ByRef _errors As ErrorsGDI) As PolygonsGDI
        Dim polys As New PolygonsGDI
        Dim poly As PolygonGDI
        Dim points As PointsGDI
        Dim point As PointGDI
        Dim landpoint() As DataRow
        Dim buildingspoint() As DataRow
        Dim buildings() As DataRow
        Dim i, j, k As Integer
        Dim geomTeren, geomTerenAnterior, geomCladireAnterioara As NetTopologySuite.Geometries.Polygon
        Dim err As ErrorGDI

        _errors = New ErrorsGDI
        ' A new element list starts unfiltered, so the filter flag is reset and the clear-filter
        ' and clear-selection buttons are disabled.
        VIEWMAP.Filtered = False

        tlbCleanFilter.Enabled = False
        tlbCleanSelection.Enabled = False

        For i = 0 To _cpfile.Land.Rows.Count - 1
            poly = New PolygonGDI
            points = New PointsGDI
            ' Reset for each land, so a land without points leaves geomTeren as Nothing. Its
            ' buildings then skip the containment check below instead of being tested against the
            ' previous land's shape.
            geomTeren = Nothing
            ' Land vertices are matched on the points' IMMOVABLEID column. A land with no matching
            ' points gets no polygon and no land checks.
            landpoint = _cpfile.Points.Select("IMMOVABLEID=" & CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID)
            If landpoint.Length > 0 Then
                For k = 0 To landpoint.Length - 1
                    point = New PointGDI
                    point.No = landpoint(k).Item("NO").ToString
                    ' Coordinates are rounded to coorddecimals places for drawing only; the
                    ' geometry used for the checks is built separately by
                    ' createNTSGeometryfromXML.
                    point.X = Math.Round(landpoint(k).Item("X"), coorddecimals)
                    point.Y = Math.Round(landpoint(k).Item("Y"), coorddecimals)
                    points.Add(point)
                Next
                poly.Points = points
                poly.LineWidth = 2
                poly.PointColor = Brushes.Black
                poly.HighLightColor = Color.Orange
                poly.PointDiameter = 6
                poly.ShowVertex = True
                poly.LineColor = Color.Green
                ' Name and type come from the file's one operation type, not from the row. In "I"
                ' & i + 1, the i + 1 is evaluated first because & binds more weakly than +, so the
                ' first land (i = 0) becomes "I1- Teren", or "Receptie tehnica 1" under
                ' TECH_APPROVAL.
                If CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = "TECH_APPROVAL" Then
                    poly.Name = "Receptie tehnica " & i + 1
                    poly.Type = PolygonType.Lucrare_tehnica
                ElseIf CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                    poly.Name = "Expertiza judiciara " & i + 1
                    poly.Type = PolygonType.Expertiza_judiciara
                Else
                    poly.Name = "I" & i + 1 & "- Teren"
                    poly.Type = PolygonType.Teren
                End If
                poly.ID = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                poly.IsNew = CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW
                polys.Add(poly)
                geomTeren = clsTopology.createNTSGeometryfromXML(_cpfile.Land(i).LANDID, 0)
                ' The two branches differ only in whether the message labels the land as new or
                ' old, based on ISNEW.
                If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                    err = clsTopology.IsSelfIntersectPolygon(geomTeren, "Imobilul " & i + 1 & " - nou. Poligonul Teren" & vbCrLf)
                    If Not err Is Nothing Then _errors.Add(err)
                Else
                    err = clsTopology.IsSelfIntersectPolygon(geomTeren, "Imobilul " & i + 1 & " - vechi. Poligonul Teren" & vbCrLf)
                    If Not err Is Nothing Then _errors.Add(err)
                End If
                ' Each pair of lands is compared once, the current i against every earlier j. Only
                ' earlier lands that have points and the same ISNEW value are tested for overlap,
                ' so a new land is never compared with an old one. For example, with i = 2, lands
                ' 0 and 1 are tested if they match.
                For j = 0 To i - 1
                    If _cpfile.Points.Select("IMMOVABLEID=" & CType(_cpfile.Land.Rows(j), CPXML.LandRow).LANDID).Length > 0 Then
                        If CType(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW = CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                            geomTerenAnterior = clsTopology.createNTSGeometryfromXML(_cpfile.Land(j).LANDID, 0)
                            If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                                err = clsTopology.Overlap(geomTerenAnterior, "terenului Imobilul " & j + 1 & " - nou", geomTeren, "terenului Imobilul " & i + 1 & " - nou")
                            Else
                                err = clsTopology.Overlap(geomTerenAnterior, "terenului Imobilul " & j + 1 & " - vechi", geomTeren, "terenului Imobilul " & i + 1 & " - vechi")
                            End If
                            If Not err Is Nothing Then _errors.Add(err)
                        End If
                    End If
                Next
            End If
            ' Buildings are processed for every land, even one without points. Such buildings
            ' still get polygons and self-intersection checks, but no containment check.
            buildings = _cpfile.Building.Select("LANDID=" & CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID)
            For j = 0 To buildings.Length - 1
                poly = New PolygonGDI
                points = New PointsGDI
                buildingspoint = _cpfile.Points.Select("BUILDINGID=" & CType(buildings(j), CPXML.BuildingRow).BUILDINGID)
                If buildingspoint.Length > 0 Then
                    For k = 0 To buildingspoint.Length - 1
                        point = New PointGDI
                        point.No = buildingspoint(k).Item("NO").ToString
                        point.X = Math.Round(buildingspoint(k).Item("X"), coorddecimals)
                        point.Y = Math.Round(buildingspoint(k).Item("Y"), coorddecimals)
                        points.Add(point)
                    Next
                    poly.Points = points
                    poly.LineWidth = 2
                    poly.PointColor = Brushes.Black
                    poly.HighLightColor = Color.Orange
                    poly.PointDiameter = 6
                    poly.ShowVertex = True
                    poly.LineColor = Color.Blue
                    ' For example, building BUILDNO 3 on the second land is named "I2- C3". IsNew
                    ' is copied from the parent land, since buildings are grouped under it.
                    poly.Name = "I" & i + 1 & "- C" & CType(buildings(j), CPXML.BuildingRow).BUILDNO
                    poly.IsLegal = CType(buildings(j), CPXML.BuildingRow).ISLEGAL

                    poly.ID = CType(buildings(j), CPXML.BuildingRow).BUILDINGID
                    poly.Type = PolygonType.Cladire
                    poly.IsNew = CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW
                    polys.Add(poly)
                    Dim geomCladire As NetTopologySuite.Geometries.Polygon
                    geomCladire = clsTopology.createNTSGeometryfromXML(CType(buildings(j).Item("BUILDINGID"), Integer), 1)
                    If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                        err = clsTopology.IsSelfIntersectPolygon(geomCladire, "Imobilul " & i + 1 & " - nou." & vbCrLf & "Poligonul constructiei C" & buildings(j).Item("BUILDNO").ToString & vbCrLf)
                        If Not err Is Nothing Then _errors.Add(err)
                        ' Containment is tested only when this land produced a geometry in the
                        ' current iteration.
                        If Not geomTeren Is Nothing Then
                            err = clsTopology.IsNotContainedBy(geomTeren, "imobilului teren " & i + 1 & " - nou", geomCladire, "constructiei C" & buildings(j).Item("BUILDNO").ToString)
                            If Not err Is Nothing Then _errors.Add(err)
                        End If

                    Else
                        err = clsTopology.IsSelfIntersectPolygon(geomCladire, "Imobilul " & i + 1 & " - vechi." & vbCrLf & "Poligonul constructiei C" & buildings(j).Item("BUILDNO").ToString & vbCrLf)
                        If Not err Is Nothing Then _errors.Add(err)

                        If Not geomTeren Is Nothing Then
                            err = clsTopology.IsNotContainedBy(geomTeren, "imobilului teren " & i + 1 & " - vechi", geomCladire, "constructiei C" & buildings(j).Item("BUILDNO").ToString)
                            If Not err Is Nothing Then _errors.Add(err)
                        End If
                    End If

                    ' Building overlaps are checked only among buildings of the same land, each
                    ' pair once (earlier k against the current j). Earlier buildings without
                    ' points are still turned into geometry here, and a Nothing result is skipped.
                    For k = 0 To j - 1
                        geomCladireAnterioara = clsTopology.createNTSGeometryfromXML(CType(buildings(k).Item("BUILDINGID"), Integer), 1)
                        If Not geomCladireAnterioara Is Nothing Then
                            err = clsTopology.Overlap(geomCladireAnterioara, "constructiei C" & buildings(k).Item("BUILDNO").ToString, geomCladire, "constructiei C" & buildings(j).Item("BUILDNO").ToString)
                            If Not err Is Nothing Then _errors.Add(err)
                        End If
                    Next
                End If
            Next
        Next

        ' With no errors, the topology button is shown checked and disabled; otherwise it stays
        ' enabled.
        If _errors.Count = 0 Then
            tlbchkTopology.Enabled = False
            tlbchkTopology.Checked = True
        Else
            tlbchkTopology.Enabled = True
        End If
        Return polys
    End Function

    ''' <summary>
    ''' Reloads every list and text box from _cpfile, then rebuilds the map and zooms to its extent.
    ''' The address lookup expects a Land row for currentlandid to exist whenever Land has rows, and
    ''' expects its address and administrative-unit rows to be found, because each Select result is
    ''' read at element (0).
    ''' </summary>
    Sub RefreshAll()
        Dim oldButton As MapControl.ButtonsType

        PopulatePerson()
        PopulateDeed()
        PopulateImmovables()
        PopulateElementsList()
        If currentlandid > 0 Then
            If _cpfile.Land.Rows.Count = 0 Then
                txtAddress.Text = ""
            ElseIf Not CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).IsADDRESSIDNull Then
                ' The Stereo30 menu item is enabled only when the nomenclator's administrative
                ' unit for the address's SIRSUP has COUNTYID "403".
                If CType(_nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & CType(_cpfile.Address.Select("ADDRESSID=" & CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)(0), CPXML.AddressRow).SIRSUP)(0).Item("COUNTYID"), String) = "403" Then
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = True
                Else
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = False
                End If
                txtAddress.Text = ShowAddress(CType(_cpfile.Address.Select("ADDRESSID=" & CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)(0), CPXML.AddressRow))
            End If
        End If
        If lstImmovables.Items.Count > 0 Then
            tabOptions.Enabled = True
        Else
            tabOptions.Enabled = False
        End If
        ' Setting the combo can raise cmbOperationType_SelectedValueChanged, which also rebuilds
        ' the map; the map is rebuilt again just below in any case.
        cmbOperationType.SelectedValue = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE

        VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
        ' The current tool is saved, ButtonIndex is set to ZoomExtent before ButtonSelect(0) is
        ' called, and the saved tool is restored afterwards, so the user's chosen tool stays
        ' active.
        oldButton = VIEWMAP.ButtonIndex

        VIEWMAP.ButtonIndex = MapControl.ButtonsType.ZoomExtent
        VIEWMAP.ButtonSelect(0)
        VIEWMAP.ButtonIndex = oldButton
    End Sub

    ''' <summary>
    ''' Unbinds all grids and lists and blanks the text fields without touching _cpfile. The map
    ''' gets an empty element list, and Invalidate forces a redraw so the old polygons disappear.
    ''' </summary>
    Sub clearAll()
        dgIndividualUnit.DataSource = Nothing
        dgPersons.DataSource = Nothing
        dgDeeds.DataSource = Nothing
        lstImmovables.DataSource = Nothing
        lstEntities.Items.Clear()
        dgBuildings.DataSource = Nothing
        lstBuildings.DataSource = Nothing
        txtTotalBuildingsArea.Text = ""
        txtTotalParcelsArea.Text = ""
        txtCommonParts.Text = ""
        txtAddress.Text = ""
        txtTechArea.Text = ""
        txtTechBeneficiary.Text = ""
        txtTechExecutant.Text = ""
        txtTechName.Text = ""
        txtTechPurpose.Text = ""
        tabOptions.SelectedIndex = 0
        If lstImmovables.Items.Count > 0 Then
            tabOptions.Enabled = True
        Else
            tabOptions.Enabled = False
        End If
        VIEWMAP.Filtered = False
        tlbCleanFilter.Enabled = False
        tlbCleanSelection.Enabled = False
        VIEWMAP.Elements = New PolygonsGDI
        VIEWMAP.Invalidate()
    End Sub

    ''' <summary>
    ''' Clear and Dispose release the old dataset before a new one replaces it. The new file gets
    ''' exactly one FileDescription row, which RepopulateGraphic, RefreshAll and the combo handler
    ''' read as Rows(0); its operation type comes from the combo's current value.
    ''' </summary>
    Private Sub NewFile()
        Dim fd As CPXML.FileDescriptionRow
        If Not _cpfile Is Nothing Then
            _cpfile.Clear()
            _cpfile.Dispose()
        End If
        _cpfile = New CPXML
        fd = _cpfile.FileDescription.NewRow
        fd.FILEVERSION = "2.0"
        fd.FILENAME = "start"
        fd.OPERATIONTYPE = cmbOperationType.SelectedValue
        _cpfile.FileDescription.Rows.Add(fd)
    End Sub
    ''' <summary>
    ''' KeyDown decides and KeyPress acts: booInputIncorect is set for any key outside the allowed
    ''' set, and the KeyPress that follows discards that character. Allowed keys are unshifted keys
    ''' from PrintScreen through D9 (a range that includes the top-row digits), unshifted numpad
    ''' digits, Delete and Backspace, so a period or comma typed here is suppressed.
    ''' </summary>
    Private Sub txtLegalBuildingsArea_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLegalBuildingsArea.KeyDown
        If ((e.KeyCode >= Keys.PrintScreen And e.Shift = False And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.Shift = False And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = False
        Else
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtLegalBuildingsArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLegalBuildingsArea.KeyPress
        ' The flag is cleared after one character is suppressed, and the next KeyDown recomputes
        ' it anyway. The same booInputIncorect field serves both legal-area boxes.
        If booInputIncorect = True Then
            e.Handled = True
            booInputIncorect = False
        End If

    End Sub
    ''' <summary>
    ''' Runs after every key release and checks the whole text. An empty box stores null in
    ''' BUILDINGLEGALAREA, and numeric text is assigned as a string to the current land row through
    ''' implicit conversion. Non-numeric text is cleared with a message, and focus is returned to
    ''' the box.
    ''' </summary>
    Private Sub txtLegalBuildingsArea_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLegalBuildingsArea.KeyUp
        If txtLegalBuildingsArea.Text <> "" Then
            If IsNumeric(txtLegalBuildingsArea.Text) = False Then
                MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation, "Generare CP")
                txtLegalBuildingsArea.Text = ""
                txtLegalBuildingsArea.Focus()
            Else
                _cpfile.Land.FindByLANDID(currentlandid).BUILDINGLEGALAREA = txtLegalBuildingsArea.Text
            End If
        Else
            _cpfile.Land.FindByLANDID(currentlandid).SetBUILDINGLEGALAREANull()
        End If

    End Sub
    ''' <summary>
    ''' Repeats the KeyUp check when focus leaves, so text that arrived without a key release is
    ''' also stored. Returns early when no land row matches currentlandid.
    ''' </summary>
    Private Sub txtLegalBuildingsArea_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLegalBuildingsArea.Leave
        If _cpfile.Land.FindByLANDID(currentlandid) Is Nothing Then Exit Sub
        If txtLegalBuildingsArea.Text <> "" Then
            If IsNumeric(txtLegalBuildingsArea.Text) = False Then
                MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation, "Generare CP")
                txtLegalBuildingsArea.Text = ""
                txtLegalBuildingsArea.Focus()
            Else
                _cpfile.Land.FindByLANDID(currentlandid).BUILDINGLEGALAREA = txtLegalBuildingsArea.Text
            End If
        Else
            _cpfile.Land.FindByLANDID(currentlandid).SetBUILDINGLEGALAREANull()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same key filter as the building-area box and shares the booInputIncorect flag with
    ''' it.
    ''' </summary>
    Private Sub txtLegalParcelsArea_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLegalParcelsArea.KeyDown
        If ((e.KeyCode >= Keys.PrintScreen And e.Shift = False And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.Shift = False And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = False
        Else
            booInputIncorect = True
        End If

    End Sub
    Private Sub txtLegalParcelsArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLegalParcelsArea.KeyPress
        If booInputIncorect = True Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the building-area KeyUp, except the parcel value is converted to Double before
    ''' being stored in PARCELLEGALAREA.
    ''' </summary>
    Private Sub txtLegalParcelsArea_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLegalParcelsArea.KeyUp
        If txtLegalParcelsArea.Text <> "" Then
            If IsNumeric(txtLegalParcelsArea.Text) = False Then
                MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation, "Generare CP")
                txtLegalParcelsArea.Text = ""
                txtLegalParcelsArea.Focus()
            Else
                Dim strSuprafata As String
                Dim suprafata As Double
                strSuprafata = Replace(Me.txtLegalParcelsArea.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, 1, -1, CompareMethod.Binary)
                suprafata = Convert.ToDouble(strSuprafata)
                _cpfile.Land.FindByLANDID(currentlandid).PARCELLEGALAREA = suprafata
            End If
        Else
            _cpfile.Land.FindByLANDID(currentlandid).SetPARCELLEGALAREANull()
        End If
    End Sub

    ''' <summary>
    ''' Switches the layout between the technical-approval view and the immovables view. The
    ''' individual-unit tab is removed for approvals and added back only when it is missing, so
    ''' repeated switches never add it twice; Add places it after the other tabs.
    ''' </summary>
    Private Sub ChangeInterface(ByVal isapproval As Boolean)
        If isapproval Then
            grpImmovable.Text = "Lista receptii tehnice"
            tabLayoutParcelBuildings.Visible = False
            tableLayoutApproval.Visible = True
            tabOptions.TabPages.Remove(pgIndUnit)
            AdaugaConstructieToolStripMenuItem.Visible = False

        Else
            grpImmovable.Text = "Lista imobile"
            tabLayoutParcelBuildings.Visible = True
            tableLayoutApproval.Visible = False
            If tabOptions.TabPages.IndexOf(pgIndUnit) = -1 Then
                tabOptions.TabPages.Add(pgIndUnit)
            End If
            AdaugaConstructieToolStripMenuItem.Visible = True
        End If

    End Sub
    Private Sub cmbOperationType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOperationType.SelectedValueChanged
        ' Does nothing when no value is selected or no file is loaded.
        If Not IsNothing(cmbOperationType.SelectedValue) And Not IsNothing(_cpfile) Then
            ' The four UI and land-update operations call CheckbyOperation with False, False,
            ' True, while TECH_APPROVAL, JUDICIAL_EXPERTISE and every other operation use False,
            ' True, True. When the check returns False, the combo is set back to the stored
            ' OPERATIONTYPE; otherwise the new value is stored in FileDescription row 0.
            If cmbOperationType.SelectedValue = "FIRST_REGISTRATION_UI" Or cmbOperationType.SelectedValue = "DISMEMBER_AMALGAMATION_UI" Or cmbOperationType.SelectedValue = "UPDATE_DATA_LAND" Or cmbOperationType.SelectedValue = "UPDATE_DATA_UI" Then
                If CheckbyOperation(False, False, True) = False Then
                    cmbOperationType.SelectedValue = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE
                Else
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = cmbOperationType.SelectedValue
                End If
            ElseIf cmbOperationType.SelectedValue = "TECH_APPROVAL" Or cmbOperationType.SelectedValue = "JUDICIAL_EXPERTISE" Then
                If CheckbyOperation(False, True, True) = False Then
                    cmbOperationType.SelectedValue = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE
                Else
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = cmbOperationType.SelectedValue
                End If
            Else
                If CheckbyOperation(False, True, True) = False Then
                    cmbOperationType.SelectedValue = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE
                Else
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = cmbOperationType.SelectedValue
                End If
            End If
            ' The layout follows the operation the combo ends on: after a refused switch that is the
            ' stored one, set back above (which ran this handler again for it).
            ChangeInterface(cmbOperationType.SelectedValue = "TECH_APPROVAL" Or cmbOperationType.SelectedValue = "JUDICIAL_EXPERTISE")
            ' Polygon names and types depend on the operation type, so the map is rebuilt and
            ' redrawn after every change.
            VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
            VIEWMAP.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Filters (mnuFilter), selects (mnuSelect) or selects and zooms to (mnuSelectZoom) the map
    ''' polygon of the entity chosen in lstEntities.
    ''' </summary>
    Private Sub mnuFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilter.Click, mnuSelect.Click, mnuSelectZoom.Click
        ' With no selection, nothing happens. Index 0 of lstEntities is treated as the current
        ' land, and every later entry as one of its buildings.
        If lstEntities.SelectedIndex < 0 Then
        ElseIf lstEntities.SelectedIndex = 0 Then
            For i As Integer = 0 To VIEWMAP.Elements.Count - 1
                If CType(VIEWMAP.Elements(i), PolygonGDI).Type = PolygonType.Teren And _
                      CType(VIEWMAP.Elements(i), PolygonGDI).ID = currentlandid Then
                    ' Only the first polygon matching type and ID is used.
                    arataElement(sender, i)
                    Exit For
                End If
            Next
        Else
            Dim buildid As Integer
            ' The building number is parsed from the entry text: take the first space-separated
            ' word, upper-case it and remove every "C", so "C2 casa" gives "2". BUILDINGID is then
            ' taken from the first Building row of the current land with that BUILDNO, so such a
            ' row must exist.
            buildid = CType(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & Replace(UCase(Split(lstEntities.Text, " ")(0)), "C", ""))(0), CPXML.BuildingRow).BUILDINGID
            ' The polygon is matched on type Cladire as well as ID, because land and building IDs
            ' come from different columns and could be equal.
            For i As Integer = 0 To VIEWMAP.Elements.Count - 1
                If CType(VIEWMAP.Elements(i), PolygonGDI).Type = PolygonType.Cladire And _
                CType(VIEWMAP.Elements(i), PolygonGDI).ID = buildid Then
                    arataElement(sender, i)
                    Exit For
                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' The clear-filter button follows the map's Filtered state; a selection enables the
    ''' clear-selection button.
    ''' </summary>
    Private Sub arataElement(ByVal sender As Object, ByVal i As Integer)
        ' Any sender other than mnuFilter selects the polygon; only mnuSelectZoom also zooms to
        ' it, and this path redraws the map explicitly.
        If sender Is mnuFilter Then
            VIEWMAP.Filter_Polygon(i)
            tlbCleanFilter.Enabled = VIEWMAP.Filtered
        Else
            VIEWMAP.Select_Polygon(i)
            If sender Is mnuSelectZoom Then VIEWMAP.Zoom_Polygon(i)
            tlbCleanSelection.Enabled = True
            VIEWMAP.Invalidate()
        End If
    End Sub

End Class
