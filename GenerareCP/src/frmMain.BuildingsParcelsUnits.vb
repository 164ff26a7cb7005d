' Edits the buildings, parcels, individual units and common parts of the current land, all held in
' the _cpfile dataset, and drives the map toolbar. Add and edit handlers open a modal dialog and
' act only on OK, then reload the affected list and reselect the changed row through
' selecteazaRand. Rows are found with DataTable.Select filters built from currentlandid and the
' first grid cell, where a building is shown as "C" followed by its BUILDNO. Deletions cascade by
' hand: points, units and common parts of a BUILDINGID go before the building row, and an address
' goes only when the land is not still using it. After each map mode handler, exactly one of the
' select, measure and pan buttons is checked.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every building on land intIdImobil together with its units, common parts, points
    ''' and, when no land uses it, its address. Select returns a fixed array, so removing rows
    ''' inside the loop does not disturb the iteration.
    ''' </summary>
    Private Sub stergeCladiri(ByVal intIdImobil As Int16)
        Dim drCladire As DataRow
        For Each drCladire In _cpfile.Building.Select("LANDID=" & intIdImobil)
            'sterge adresa terenului doar daca adresa cladirii nu mai apare ca adresa a nici unui teren
            If Not IsDBNull(drCladire.Item("ADDRESSID")) Then
                ' Counts the Land rows that use this building's address. For example, a building
                ' and its land that both have ADDRESSID 7 give one match, so the address is kept.
                If _cpfile.Land.Select("ADDRESSID=" & drCladire.Item("ADDRESSID")).Length = 0 Then
                    stergeAdresa(drCladire.Item("ADDRESSID"))
                End If
            End If

            'sterge apartamentele
            stergeApartamente(drCladire.Item("BUILDINGID"))
            'sterge componentele
            stergePartiComune(drCladire.Item("BUILDINGID"))
            'sterge punctele cladirii
            stergePuncte(drCladire.Item("BUILDINGID"), "cladire")
            ' The building row goes last because the calls above still read its BUILDINGID.
            _cpfile.Building.RemoveBuildingRow(drCladire)
        Next
    End Sub

    ''' <summary>
    ''' intIdCladire has no declared type, so it is an Object and is concatenated into the filter
    ''' text as it is.
    ''' </summary>
    Private Sub stergePartiComune(ByVal intIdCladire)
        Dim drPartiComune As DataRow
        For Each drPartiComune In _cpfile.BuildingCommonParts.Select("BUILDINGID=" & intIdCladire)
            _cpfile.BuildingCommonParts.RemoveBuildingCommonPartsRow(drPartiComune)
        Next
    End Sub

    Private Sub stergeApartamente(ByVal intIdCladire As Integer)
        Dim drApartamente As DataRow
        For Each drApartamente In _cpfile.IU.Select("BUILDINGID=" & intIdCladire)
            _cpfile.IU.RemoveIURow(drApartamente)
        Next
    End Sub

    ''' <summary>
    ''' Also handles the add building menu item. The dialog builds currentBuilding, and the row
    ''' joins the table only on OK. The new row is reselected by its grid text, for example BUILDNO
    ''' 3 gives "C3".
    ''' </summary>
    Private Sub btAddBuilding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddBuilding.Click, AdaugaConstructieToolStripMenuItem.Click
        Dim frmBuilding As New frmCladire()
        frmBuilding.ShowDialog(Me)
        If frmBuilding.DialogResult = Windows.Forms.DialogResult.OK Then
            _cpfile.Building.AddBuildingRow(frmBuilding.currentBuilding)
            PopulateElementsList()
            selecteazaRand(dgBuildings, "C" & frmBuilding.currentBuilding.BUILDNO.ToString, 0)
        End If
    End Sub

    Private Sub btEditBuilding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditBuilding.Click
        If dgBuildings.SelectedRows.Count <> 1 Then
            MsgBox("Selectati o constructie din lista pentru a o edita.", MsgBoxStyle.Information, "Editeaza cladire")
            Exit Sub
        End If
        If dgBuildings.SelectedRows.Count = 1 Then
            Dim frmBuilding As New frmCladire()
            ' Runs only when the land has an address and the selected building has none. The
            ' building's filter strips the "C" from the first cell, so "C2" on land 5 gives
            ' "LANDID=5 and BUILDNO=2". Each (0) needs a matching row.
            If Not IsDBNull(_cpfile.Land.Select("LANDID=" & currentlandid)(0).Item("ADDRESSID")) And IsDBNull(_cpfile.Building.Select("LANDID=" & currentlandid & " and BUILDNO=" & Replace(dgBuildings.SelectedRows(0).Cells(0).Value, "C", ""))(0).Item("ADDRESSID")) Then
                Dim newAddress As DataRow = _cpfile.Address.NewAddressRow
                Dim newAddressId As Integer = newAddress.Item("ADDRESSID")
                newAddress.ItemArray = _cpfile.Address.Select("ADDRESSID=" & _cpfile.Land.Select("LANDID=" & currentlandid)(0).Item("ADDRESSID"))(0).ItemArray
                newAddress.Item("ADDRESSID") = newAddressId
                _cpfile.Address.AddAddressRow(newAddress)
                _cpfile.Building.Select("LANDID=" & currentlandid & " and BUILDNO=" & Replace(dgBuildings.SelectedRows(0).Cells(0).Value, "C", ""))(0).Item("ADDRESSID") = newAddress.Item("ADDRESSID")
            End If
            ' The dialog edits this DataRow in place, so on OK there is nothing to add, only lists
            ' and the map to refresh.
            frmBuilding.currentBuilding = _cpfile.Building.Select("LANDID=" & currentlandid & " and BUILDNO=" & Replace(dgBuildings.SelectedRows(0).Cells(0).Value, "C", ""))(0)
            frmBuilding.ShowDialog(Me)
            If frmBuilding.DialogResult = Windows.Forms.DialogResult.OK Then
                PopulateElementsList()
                selecteazaRand(dgBuildings, "C" & frmBuilding.currentBuilding.BUILDNO.ToString, 0)
                VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
            End If
        End If
    End Sub

    Private Sub btDelBuilding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelBuilding.Click
        If dgBuildings.SelectedRows.Count <> 1 Then
            MsgBox("Selectati o constructie din lista pentru a o sterge.", MsgBoxStyle.Information, "Stergere cladire")
            Exit Sub
        End If
        Dim ans As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa stergeti constructia selectata impreuna cu datele grafice aferente? ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Stergere cladire")
        If ans = MsgBoxResult.Yes Then
            ' The building id is resolved once from the grid selection. Every dependent table
            ' below is then cleared by that id.
            Dim buildingId As Integer = CType(_cpfile.Building.Select("LANDID=" & currentlandid & " and BUILDNO=" & Replace(dgBuildings.SelectedRows(0).Cells(0).Value, "C", ""))(0), CPXML.BuildingRow).BUILDINGID

            'sterge puncte
            Dim drsPoints As DataRow() = _cpfile.Points.Select("BUILDINGID=" & buildingId)
            Dim drPoints As CPXML.PointsRow
            For Each drPoints In drsPoints
                _cpfile.Points.RemovePointsRow(drPoints)
            Next

            'sterge apartamente
            Dim drUI As CPXML.IURow
            Dim drsUI As DataRow() = _cpfile.IU.Select("BUILDINGID=" & buildingId)
            For Each drUI In drsUI
                _cpfile.IU.RemoveIURow(drUI)
            Next

            'sterge parti comune
            Dim drCommonParts As CPXML.BuildingCommonPartsRow
            Dim drsCommonParts As DataRow() = _cpfile.BuildingCommonParts.Select("BUILDINGID=" & buildingId)
            For Each drCommonParts In drsCommonParts
                _cpfile.BuildingCommonParts.RemoveBuildingCommonPartsRow(drCommonParts)
            Next

            'sterge adresa (daca e cazul)
            If Not IsDBNull(_cpfile.Building.Select("BUILDINGID=" & buildingId)(0).Item("ADDRESSID")) Then
                If _cpfile.Land.FindByLANDID(currentlandid).IsADDRESSIDNull OrElse Not _cpfile.Building.Select("BUILDINGID=" & buildingId)(0).Item("ADDRESSID") = _cpfile.Land.FindByLANDID(currentlandid).ADDRESSID Then
                    _cpfile.Address.RemoveAddressRow(CType(_cpfile.Address.Select("ADDRESSID=" & _cpfile.Building.Select("BUILDINGID=" & buildingId)(0).Item("ADDRESSID"))(0), CPXML.AddressRow))
                End If
            End If
            'sterge cladire din fisier
            _cpfile.Building.Rows.Remove(_cpfile.Building.FindByBUILDINGID(buildingId))
        End If
        ' The lists and the map are reloaded even when the user answered No.
        PopulateElementsList()
        VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
    End Sub

    ''' <summary>
    ''' The grid is bound to a filtered, sorted copy of the Parcel table, so it shows a snapshot.
    ''' Later changes to _cpfile.Parcel need a rebind before the grid shows them.
    ''' </summary>
    Private Sub btAddParcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddParcel.Click
        Dim frmParcel As New frmParcela()
        frmParcel.ShowDialog(Me)
        If frmParcel.DialogResult = Windows.Forms.DialogResult.OK Then
            _cpfile.Parcel.AddParcelRow(frmParcel.currentParcel)
            dgParcels.AutoGenerateColumns = False
            Dim viewParcels As DataTable = _cpfile.Parcel.Copy
            viewParcels.DefaultView.RowFilter = "LANDID = " & currentlandid
            viewParcels.DefaultView.Sort = "NUMBER"
            dgParcels.DataSource = viewParcels
            selecteazaRand(dgParcels, frmParcel.currentParcel.NUMBER, 0)
        End If
        ' Totals are recomputed whether or not the dialog returned OK.
        SumParcels()
    End Sub

    Private Sub btEditParcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditParcel.Click
        If dgParcels.SelectedRows.Count = 1 Then
            Dim frmParcel As New frmParcela()
            ' The parcel is found by the current land and the NUMBER in the first cell, which goes
            ' into the filter unquoted. The dialog edits that row directly.
            frmParcel.currentParcel = _cpfile.Parcel.Select("LANDID=" & currentlandid & " and NUMBER=" & dgParcels.SelectedRows(0).Cells(0).Value)(0)
            frmParcel.ShowDialog(Me)
            If frmParcel.DialogResult = Windows.Forms.DialogResult.OK Then
                PopulateParcels()
                selecteazaRand(dgParcels, frmParcel.currentParcel.NUMBER, 0)
            End If
        End If
        SumParcels()
    End Sub

    Private Sub btDelParcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelParcel.Click
        If dgParcels.SelectedRows.Count <> 1 Then
            MsgBox("Pentru a sterge o parcela trebuie mai intai sa o selectezi", MsgBoxStyle.Information, "Selectie lipsa")
            Exit Sub
        End If
        Dim ans As MsgBoxResult = MsgBox("Esti sigur ca vrei sa stergi parcela selectata", MsgBoxStyle.OkCancel, "Confirmare stergere")
        ' Cancel leaves the parcel in place.
        If ans = MsgBoxResult.Ok Then
            ' OK removes the first parcel that matches the current land and the selected number.
            _cpfile.Parcel.Rows.Remove(_cpfile.Parcel.Select("LANDID=" & currentlandid & " and NUMBER=" & dgParcels.SelectedRows(0).Cells(0).Value)(0))
        End If
        ' The element list is reloaded on either answer.
        PopulateElementsList()
    End Sub

    ''' <summary>
    ''' A unit is added only when a building is selected, its IUNO is set, and the unit cap is not
    ''' yet reached. For the CREATE_UI and RECREATE_UI operation types, no other building may
    ''' already have units.
    ''' </summary>
    Private Sub btAddIndUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddIndUnit.Click
        If lstBuildings.Items.Count = 0 Then
            MsgBox("Adaugati o constructie pentru a putea adauga unitati individuale aferente.", MsgBoxStyle.Information, "Adaugare unitate individuala")
            Exit Sub
        End If

        If lstBuildings.SelectedIndex < 0 Then
            MsgBox("Selectati o constructie din lista pentru a putea adauga unitati individuale aferente.", MsgBoxStyle.Information, "Adaugare unitate individuala")
            Exit Sub
        End If

        If CType(_cpfile.Building.Select("BUILDINGID=" & lstBuildings.SelectedValue)(0), CPXML.BuildingRow).IsIUNONull Then
            MsgBox("Constructia selectata nu are unitati individuale trecute la 'Numar de UI-uri'" & vbCrLf & "Mariti numarul de unitati individuale pentru constructie", MsgBoxStyle.Information, "Numar UI depasit")
            Exit Sub
        End If

        ' The cap compares IUNO with the rows in dgIndividualUnit, which
        ' lstBuildings_SelectedIndexChanged fills for the selected building. With IUNO 4 and four
        ' rows shown, the add is refused.
        If CType(_cpfile.Building.Select("BUILDINGID=" & lstBuildings.SelectedValue)(0), CPXML.BuildingRow).IUNO = dgIndividualUnit.Rows.Count Then
            MsgBox("Constructia selectata are " & dgIndividualUnit.Rows.Count & " unitati individuale trecute la 'Numar de unitati individuale'" & vbCrLf & "Mariti numarul de unitati individuale pentru constructie.", MsgBoxStyle.Information, "Numar UI depasit")
            Exit Sub
        End If

        '[v.7.38; 31.12.2018]
        '2018.12.28 - Flux 5/ Adaugare/ Actualizare cladire
        'Verifica daca se trimit adaugiri pentru mai multe cladiri (doar pentru fluxuri CREATE_UI, RECREATE_UI) -> blocare operare
        If cmbOperationType.SelectedValue = "CREATE_UI" Or cmbOperationType.SelectedValue = "RECREATE_UI" Then
            Dim sMessage As String = "Pentru fluxul '" & cmbOperationType.Text & "' trebuie sa introduceti apartamente doar pentru o singura constructie."
            For Each drCladire As CPXML.BuildingRow In _cpfile.Building.Rows
                ' Finds units of drCladire only when it is not the selected building. With
                ' building 10 selected and building 11 owning a unit, the filter "BUILDINGID = 11
                ' AND BUILDINGID <> 10" matches, and the add stops.
                If _cpfile.IU.Select("BUILDINGID = " & drCladire.BUILDINGID & " AND BUILDINGID <> " & CType(_cpfile.Building.Select("BUILDINGID=" & lstBuildings.SelectedValue)(0), CPXML.BuildingRow).BUILDINGID).Length > 0 Then
                    MsgBox(sMessage, MsgBoxStyle.Exclamation, "Input incorect")
                    Exit Sub
                End If
            Next
        End If
        '[/v.7.38]

        Dim frmIndUnit As New frmApartament()
        ' The dialog receives the owning building id before it is shown. Its new row is added to
        ' IU only on OK.
        frmIndUnit.currentBuildingID = lstBuildings.SelectedValue
        frmIndUnit.ShowDialog(Me)
        If frmIndUnit.DialogResult = Windows.Forms.DialogResult.OK Then
            _cpfile.IU.AddIURow(frmIndUnit.currentIndunit)
            PopulateIndUnits()
        End If
    End Sub

    Private Sub btEditIndUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditIndUnit.Click
        If lstBuildings.Items.Count = 0 Then
            MsgBox("Adaugati o constructie pentru a putea edita unitati individuale aferente.", MsgBoxStyle.Information, "Editare unitate individuala")
            Exit Sub
        End If

        If lstBuildings.SelectedIndex = -1 Then
            MsgBox("Selectati o constructie din lista pentru a putea edita unitati individuale aferente.", MsgBoxStyle.Information, "Editare unitate individuala")
            Exit Sub
        End If

        If dgIndividualUnit.SelectedRows.Count = 0 Then
            MsgBox("Selectati o unitate individuala din lista pentru a o putea edita.", MsgBoxStyle.Information, "Editare unitate individuala")
            Exit Sub
        End If

        If dgIndividualUnit.SelectedRows.Count = 1 Then
            Dim frmIndUnit As New frmApartament()
            ' The unit is found by the selected building and the IDENTIFIER in the first cell of
            ' the grid row. The dialog edits that row in place.
            frmIndUnit.currentIndunit = _cpfile.IU.Select("BUILDINGID=" & lstBuildings.SelectedValue.ToString & " and IDENTIFIER=" & dgIndividualUnit.SelectedRows(0).Cells(0).Value)(0)
            frmIndUnit.currentBuildingID = lstBuildings.SelectedValue
            frmIndUnit.ShowDialog(Me)
            If frmIndUnit.DialogResult = Windows.Forms.DialogResult.OK Then
                PopulateIndUnits()
            End If
        End If
    End Sub

    Private Sub btDelIndUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelIndUnit.Click
        If dgIndividualUnit.SelectedRows.Count = 0 Then Exit Sub
        ' The identifier is read now because the grid is unbound below, before the delete, and its
        ' selection is lost then.
        Dim selRowId As Integer = dgIndividualUnit.SelectedRows(0).Cells(0).Value

        If lstBuildings.SelectedIndex = -1 Then
            MsgBox("Selectati o constructie din lista pentru a putea sterge unitati individuale aferente.", MsgBoxStyle.Information, "Stergere unitate individuala")
            Exit Sub
        End If

        If dgIndividualUnit.SelectedRows.Count = 0 Then
            MsgBox("Selectati o unitate individuala din lista pentru a o putea sterge.", MsgBoxStyle.Information, "Stergere unitate individuala")
            Exit Sub
        End If

        Dim ans As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa stergeti unitatea individuala selectata? ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Stergere unitate individuala")
        ' The grid is detached here. PopulateIndUnits rebinds it whichever answer was given.
        dgIndividualUnit.DataSource = Nothing
        If ans = MsgBoxResult.Yes Then
            _cpfile.IU.RemoveIURow(_cpfile.IU.Select("BUILDINGID=" & lstBuildings.SelectedValue.ToString & " and IDENTIFIER=" & selRowId)(0))
        End If
        PopulateIndUnits()
    End Sub

    Private Sub lstBuildings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBuildings.SelectedIndexChanged
        ' Rebinding the list passes through no selection, and then there is no building to show.
        If lstBuildings.SelectedIndex < 0 Then Exit Sub
        ' Both the unit grid and the common parts follow the building selected in the list.
        PopulateIndUnits()
        PopulateCommonParts()
    End Sub

    Private Sub btEditCommonParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditCommonParts.Click
        If lstBuildings.Items.Count = 0 Then
            MsgBox("Adaugati o constructie pentru a putea edita partile comune aferente.", MsgBoxStyle.Information, "Editare parti comune")
            Exit Sub
        End If

        If lstBuildings.SelectedIndex = -1 Then
            MsgBox("Selectati o constructie din lista pentru a putea edita partile comune aferente.", MsgBoxStyle.Information, "Editare parti comune")
            Exit Sub
        End If

        ' Only the building id is passed. On OK the common parts view is reloaded from _cpfile.
        Dim frmCommonParts As New frmPartiComune()
        frmCommonParts.currentBuildingID = lstBuildings.SelectedValue
        frmCommonParts.ShowDialog(Me)
        If frmCommonParts.DialogResult = Windows.Forms.DialogResult.OK Then
            PopulateCommonParts()
        End If
    End Sub

    Private Sub btMapSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapSelect.Click
        ' Both branches set the same state, so clicking an already checked select button leaves
        ' selection mode on.
        If btMapSelect.Checked = False Then
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Selection
            VIEWMAP.ButtonSelect(0)
            btMapSelect.Checked = True
            btMapMeasure.Checked = False
            btMapPan.Checked = False
        Else
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Selection
            VIEWMAP.ButtonSelect(0)
            btMapSelect.Checked = True
            btMapMeasure.Checked = False
            btMapPan.Checked = False
        End If
    End Sub

    Private Sub btMapMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapMeasure.Click
        ' Toggles the ruler: the first click switches to measuring, and a second click returns to
        ' selection mode.
        If btMapMeasure.Checked = False Then
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Ruler
            VIEWMAP.ButtonSelect(0)
            btMapSelect.Checked = False
            btMapMeasure.Checked = True
            btMapPan.Checked = False
        Else
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Selection
            btMapSelect.Checked = True
            btMapMeasure.Checked = False
            btMapPan.Checked = False
        End If
    End Sub

    Private Sub btMapPan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapPan.Click
        ' Toggles pan the same way as the ruler, falling back to selection mode when pan was
        ' already on.
        If btMapPan.Checked = False Then
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Pan
            btMapSelect.Checked = False
            btMapMeasure.Checked = False
            btMapPan.Checked = True
        Else
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Selection
            btMapSelect.Checked = True
            btMapMeasure.Checked = False
            btMapPan.Checked = False
        End If
    End Sub

    Private Sub btMapZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapZoomIn.Click
        ' A zoom click is one-off: the zoom mode is applied through ButtonSelect, and the earlier
        ' mode is then restored, so the user's current tool stays active.
        Dim oldButton As MapControl.ButtonsType = VIEWMAP.ButtonIndex

        VIEWMAP.ButtonIndex = MapControl.ButtonsType.ZoomIn
        VIEWMAP.ButtonSelect(0)

        VIEWMAP.ButtonIndex = oldButton
    End Sub

    Private Sub btMapZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapZoomOut.Click
        ' Same one-off pattern as zoom in, restoring the previous mode afterwards.
        Dim oldButton As MapControl.ButtonsType = VIEWMAP.ButtonIndex

        VIEWMAP.ButtonIndex = MapControl.ButtonsType.ZoomOut
        VIEWMAP.ButtonSelect(0)

        VIEWMAP.ButtonIndex = oldButton
    End Sub

    Private Sub btMapZoomExtent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMapZoomExtent.Click
        ' Same one-off pattern, used to zoom to the full extent.
        Dim oldButton As MapControl.ButtonsType = VIEWMAP.ButtonIndex

        VIEWMAP.ButtonIndex = MapControl.ButtonsType.ZoomExtent
        VIEWMAP.ButtonSelect(0)

        VIEWMAP.ButtonIndex = oldButton
    End Sub

    ''' <summary>
    ''' VIEWMAP raises this event with text that is already formatted, and it goes to the label
    ''' unchanged.
    ''' </summary>
    Private Sub ViewMap_ShowCoordinates(ByVal value As String) Handles VIEWMAP.ShowCoordinates
        lblCoordinatesValue.Text = value
    End Sub

    Private Sub ViewMap_ShowScale(ByVal value As String) Handles VIEWMAP.ShowScale
        lblScaleValue.Text = value
    End Sub

    Private Sub tlbchkEntity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbchkEntity.CheckedChanged
        If tlbchkEntity.Checked = True Then
            VIEWMAP.ShowEntityName = True
        Else
            VIEWMAP.ShowEntityName = False
        End If
    End Sub

    Private Sub tlbchkTopology_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlbchkTopology.CheckStateChanged
        ' The map's error display follows the checked state of the topology button directly.
        VIEWMAP.ShowErrors = tlbchkTopology.Checked
    End Sub

    Private Sub tlbCleanFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbCleanFilter.Click
        ' The button is disabled once the filter is cleared.
        VIEWMAP.CleanFilter()
        tlbCleanFilter.Enabled = False
    End Sub

    Private Sub tlbCleanSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbCleanSelection.Click
        ' The button is disabled once the selection is cleared.
        VIEWMAP.CleanSelection()
        tlbCleanSelection.Enabled = False
    End Sub

    Private Sub tlbchkPoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbchkPoint.CheckedChanged
        If tlbchkPoint.Checked = True Then
            VIEWMAP.ShowPointNo = True
        Else
            VIEWMAP.ShowPointNo = False
        End If
    End Sub

    Private Sub btAddEntity_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddEntity.DropDownOpening
        ' Adding land is offered only while lstEntities is empty, so this menu can create at most
        ' one land entity.
        If lstEntities.Items.Count = 0 Then
            AdaugaTerenToolStripMenuItem.Enabled = True
        Else
            AdaugaTerenToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub btEditEntity_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditEntity.DropDownOpening
        ' The block below sets both items again from the selection, and that result is the one
        ' that counts.
        If lstEntities.Items.Count = 0 Then
            EditeazaCoordonateToolStripMenuItem.Enabled = False
            EditeazaDenumireToolStripMenuItem.Enabled = False
        End If

        If lstEntities.SelectedIndex > -1 Then
            EditeazaCoordonateToolStripMenuItem.Enabled = True
        Else
            EditeazaCoordonateToolStripMenuItem.Enabled = False
        End If
        If lstEntities.SelectedIndex = 0 Then 'in frmMain6 nu permitem editare denumire teren 'Curte'
            EditeazaDenumireToolStripMenuItem.Enabled = False
        ElseIf lstEntities.SelectedIndex < 0 Then
            EditeazaDenumireToolStripMenuItem.Enabled = False
        Else
            EditeazaDenumireToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub AdaugaTerenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdaugaTerenToolStripMenuItem.Click
        ' This menu item only reloads the element list.
        PopulateElementsList()
    End Sub

    Private Sub EditeazaCoordonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditeazaCoordonateToolStripMenuItem.Click
        ' Enters coordinate editing: the grid becomes writable, entity switching is locked, the
        ' exit button appears and the delete button is relabelled "Salveaza".
        ReadOnlyGrid(False)
        lstEntities.Enabled = False
        btAddEntity.Enabled = False
        btEditEntity.Enabled = False
        btEditEntity.Visible = False
        btExitEntity.Visible = True
        btDelEntity.Text = "Salveaza"
    End Sub

    Private Sub EditeazaDenumireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditeazaDenumireToolStripMenuItem.Click
        ' btEditBuilding edits the one building selected in dgBuildings, whose rows read "C" plus
        ' BUILDNO as the first word of the lstEntities item does.
        dgBuildings.ClearSelection()
        ' The first word of the entity text, for example "C2" from "C2 ...", picks the grid row
        ' that btEditBuilding_Click then edits.
        selecteazaRand(dgBuildings, Split(lstEntities.Text, " ")(0), 0)
        btEditBuilding_Click(sender, e)
    End Sub

End Class
