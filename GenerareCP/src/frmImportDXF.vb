' Runs a step-by-step wizard that imports closed polylines from a DXF file into the land, building
' and point tables of the open CP file. The user opens a file, picks a layer and the polyline that
' becomes the land, then marks other polylines as numbered buildings, and finally either adds a
' new immovable or overwrites an existing one. Two fields carry the choices between pages:
' teren_index holds the land's entity index, and const_selected holds "entityIndex_buildingNumber"
' strings kept sorted by building number. On the report page these become m_DXFEntities, with the
' land at position 0 followed by the buildings. ConvertDXFToCPXML reads that list when the wizard
' finishes.
Imports System.Windows.Forms
Public Class frmImportDXF
#Region "Variabile"

    ''' <summary>
    ''' Rebuilt on entry to the report page: element 0 is the land entity and the rest are buildings
    ''' in const_selected order.
    ''' </summary>
    Private data_selected As New DXFEntities
    ''' <summary>
    ''' Entity index of the polyline chosen as land, or -1 when none is chosen; reset whenever a new
    ''' file is opened.
    ''' </summary>
    Private teren_index As Integer = -1
    ''' <summary>
    ''' Each entry is "entityIndex_buildingNumber", so "5_2" means DXF entity 5 is building C2.
    ''' sortare_constructii keeps the entries in ascending building-number order.
    ''' </summary>
    Private const_selected As New ArrayList

    Private open_file As String

    ''' <summary>
    ''' Holds the entities read from the current DXF file; cmdOpenFile_Click replaces it with a new
    ''' instance before each file is opened.
    ''' </summary>
    Public data_import As New DXFImport
    ''' <summary>
    ''' Read by ConvertDXFToCPXML and LandInExtent, which both treat index 0 as the land polygon.
    ''' </summary>
    Public m_DXFEntities As DXFEntities


    Private nr_impentities As Integer

    Private _filename As String
    Private nr_const As Integer
    ''' <summary>
    ''' Map element index of the polyline last clicked in either list; the list and page handlers
    ''' reset it to 0.
    ''' </summary>
    Private last_sel As Integer

    Private scara As Double
    Private minx As Double
    Private miny As Double
    Private centerx As Double
    Private centery As Double

    Private mapfunct As Integer
    Private ms_x
    Private ms_y

#End Region

#Region "Evenimente Init"


    ''' <summary>
    ''' Refills the land-selection list with the polylines of the chosen layer and redraws Map1 with
    ''' only that layer. Changing the layer clears any building associations and the land choice, so
    ''' the later pages are rebuilt from nothing.
    ''' </summary>
    Private Sub cmbLayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLayers.SelectedIndexChanged
        Dim parti() As Object
        Dim blnAdd As Boolean
        Dim itm As ListItems
        Dim i, j As Integer

        'intializam lista selectata cu constructii
        const_selected = New ArrayList
        teren_index = -1

        lstEntities.Items.Clear()
        ToolStrip1.Enabled = True
        'daca avem un teren selectat atunci se continua cu acesta
        If teren_index > 0 Then
            If data_import.DXFEntities(teren_index).LayerName = cmbLayers.Items(cmbLayers.SelectedIndex) Then
                itm = New ListItems
                itm.Value = "TEREN"
                itm.IndexCollection = teren_index
                lstEntities.Items.Add(itm)
            End If
        End If

        'adaug constructii existente daca avem verificarile au fost facute
        For i = 0 To const_selected.Count - 1
            'creez data cu valorile din const_selected
            parti = Split(CStr(const_selected.Item(i)), "_")
            itm = New ListItems
            itm.Value = "C" & parti(1)
            itm.IndexCollection = parti(0)
            lstEntities.Items.Add(itm)
        Next

        ' Entities already in the list are skipped, so each entity index appears only once.
        ' IndexMap is the row's position, which equals the polygon's position in Map1.Elements
        ' because Load_Map(0) walks the entities in the same order with the same layer filter.
        For i = 0 To data_import.DXFEntities.Count - 1

            If data_import.DXFEntities(i).LayerName = cmbLayers.SelectedItem Then
                blnAdd = True
                For j = 0 To lstEntities.Items.Count - 1
                    If CType(lstEntities.Items(j), ListItems).IndexCollection = i Then
                        blnAdd = False
                        Exit For
                    End If

                Next

                If blnAdd = True Then
                    itm = New ListItems
                    itm.Value = "Polilinia " & i
                    itm.IndexMap = lstEntities.Items.Count
                    itm.IndexCollection = i
                    lstEntities.Items.Add(itm)
                End If

            End If
            ' Keeps the form responsive while a large entity list is walked.
            Application.DoEvents()
        Next
        last_sel = 0
        Load_Map(0)

        ' Next stays off until a polyline is picked, which lstEntities_SelectedIndexChanged does.
        WizardControl.NextEnabled = False
    End Sub

    ''' <summary>
    ''' Associates the selected polyline on the buildings page with the building number typed in
    ''' txtNrConst, then moves its row into numeric order among the "C" rows and colours its polygon
    ''' blue on Map2. When the polyline already has a number, the user may replace it; a number
    ''' already given to another polyline is refused.
    ''' </summary>
    Private Sub cmdAsociate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAsociate.Click
        Dim parti() As Object
        Dim found As Boolean
        Dim itm As ListItems
        Dim i, a, j, raspuns As Integer
        If lstEntities2.SelectedIndex < 0 Then
            MsgBox("Selectati o polilinie din lista", MsgBoxStyle.Information, "Informatie")
            Exit Sub
        End If

        ' Rejects text that is empty, not numeric, or exactly "0".
        If Not IsNumeric(txtNrConst.Text) Or txtNrConst.Text = "" Or txtNrConst.Text = "0" Then
            MsgBox("Numarul constructiei nu poate fi asociat. Introduceti o valoare valida (exemplu 1,2,3).", MsgBoxStyle.Critical, "Eroare")
            txtNrConst.Text = ""
            Exit Sub
        End If

        ' Building numbers must be unique across const_selected. For example, with "3_1" stored,
        ' typing 1 for any polyline is refused here.
        For i = 0 To const_selected.Count - 1
            parti = Split(CStr(const_selected.Item(i)), "_")
            If CInt(parti(1)) = CInt(txtNrConst.Text) Then
                MsgBox("Numarul constructie nu poate fi asociat. Ati mai introdus aceasta valoare.", MsgBoxStyle.Critical, "Eroare")
                Exit Sub
            End If
        Next

        raspuns = MsgBox("Asociati polilinia la constructia cu numarul " & txtNrConst.Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Info")

        If raspuns = MsgBoxResult.Yes Then
            ' The land polyline cannot also become a building.
            If teren_index = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexCollection Then
                MsgBox("Polilinia este asociata terenului. Nu puteti asocia.", MsgBoxStyle.Critical, "Eroare")
                Exit Sub
            End If

            For i = 0 To const_selected.Count - 1
                parti = Split(CStr(const_selected.Item(i)), "_")
                If parti(0) = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexCollection Then
                    'am asociao constructie, o reasociem
                    raspuns = MsgBox("Polilinia a mai fost asociata unei constructii. Vreti sa reasociati?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Info")
                    If raspuns = MsgBoxResult.Yes Then
                        ' Reassociation rewrites the existing entry in place and keeps its entity
                        ' index; the list is re-sorted below.
                        const_selected.Item(i) = parti(0) & "_" & txtNrConst.Text
                        itm = New ListItems
                        j = -1
                        found = False
                        For a = 0 To lstEntities2.Items.Count - 1
                            ' Only building rows lose their text when "C" is removed and become
                            ' numeric: "C4" gives 4, while "TEREN" and "Polilinia 7" stay
                            ' non-numeric and are passed over. The scan stops at the first
                            ' building whose number is not lower than the new one, so j ends on
                            ' the last lower one.
                            If IsNumeric(Replace(CType(lstEntities2.Items(a), ListItems).Value, "C", "")) Then
                                found = True
                                If CInt(Replace(CType(lstEntities2.Items(a), ListItems).Value, "C", "")) < CInt(txtNrConst.Text) Then
                                    j = a
                                Else
                                    Exit For
                                End If
                            End If
                        Next
                        If j < 0 Then j = 0
                        ' The row is taken out before it is put back, so a place after it moves up one.
                        If j >= lstEntities2.SelectedIndex Then j = j - 1
                        ' Blue with width 2 is the same style Load_Map uses for associated
                        ' buildings, so the map matches without being redrawn.
                        CType(Map2.Elements(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap), PolygonGDI).LineColor = Color.Blue
                        CType(Map2.Elements(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap), PolygonGDI).LineWidth = 2
                        itm.IndexMap = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap
                        itm.IndexCollection = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexCollection
                        itm.Value = "C" & txtNrConst.Text
                        lstEntities2.Items.RemoveAt(lstEntities2.SelectedIndex)
                        lstEntities2.Items.Insert(j + 1, itm)
                        txtNrConst.Text = ""
                        ' Keeps const_selected in the same ascending order as the list rows, which
                        ' later fixes the building order in m_DXFEntities and in the report.
                        sortare_constructii()
                    Else
                        Exit Sub
                    End If
                    Exit Sub
                End If
            Next

            'daca am ajuns aici inseamna ca nu este asociata
            itm = New ListItems
            j = -1
            found = False
            ' Same position search as in the reassociation branch. For example, with rows TEREN,
            ' C1, C4 and Polilinia 7 and a new number 3, j stops at 1 (C1) and the row is inserted
            ' at 2, giving TEREN, C1, C3, C4.
            For a = 0 To lstEntities2.Items.Count - 1
                If IsNumeric(Replace(CType(lstEntities2.Items(a), ListItems).Value, "C", "")) Then
                    found = True
                    If CInt(Replace(CType(lstEntities2.Items(a), ListItems).Value, "C", "")) < CInt(txtNrConst.Text) Then
                        j = a
                    Else
                        Exit For
                    End If
                End If
            Next
            ' When no listed building has a lower number, the new row goes to position 1, just
            ' after the first row, which holds TEREN when a land polyline was chosen.
            If j < 0 Then j = 0
            ' The association is stored as "entityIndex_number", the format that every reader of
            ' const_selected splits on "_".
            const_selected.Add(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexCollection & "_" & txtNrConst.Text)
            CType(Map2.Elements(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap), PolygonGDI).LineColor = Color.Blue
            CType(Map2.Elements(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap), PolygonGDI).LineWidth = 2
            itm.IndexMap = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap
            itm.IndexCollection = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexCollection
            itm.Value = "C" & txtNrConst.Text
            ' The row is removed before it is inserted, so the Map2 element it points to keeps the
            ' same IndexMap; only its label and list position change.
            lstEntities2.Items.RemoveAt(lstEntities2.SelectedIndex)
            lstEntities2.Items.Insert(j + 1, itm)
            txtNrConst.Text = ""
            sortare_constructii()
        End If

    End Sub

    ''' <summary>
    ''' Opens a DXF file through the dialog, imports its polylines and clears any land and building
    ''' choices made for an earlier file, so stored entity indexes never point into a different
    ''' entity list.
    ''' </summary>
    Private Sub cmdOpenFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click

        If Not data_import Is Nothing Then
            data_import = New DXFImport
        End If

        DlgFile1.ShowDialog(Me)


        ' Next is enabled here only when a file name exists; Load_Data turns it off again if the
        ' file holds no polylines.
        If DlgFile1.FileName <> "" Then
            data_import.DXFFileName = DlgFile1.FileName
            WizardControl.NextEnabled = True
        End If

        txtOpenFile.Text = data_import.DXFFileName


        Load_Data()

        ' The reset runs after Load_Data, so a newly opened file always starts with no land and no
        ' buildings chosen.
        nr_const = 1
        const_selected = New ArrayList
        teren_index = -1

    End Sub
#End Region

#Region "WizardControl Logica"
    ''' <summary>
    ''' Runs after the page has changed. It turns Next off on the browse and land pages until a
    ''' choice is made. Coming forward from the buildings page, it builds the final entity list.
    ''' Entering the immovable page, it offers the overwrite option only when the CP file already
    ''' has land.
    ''' </summary>
    Private Sub WizardControl_AfterSwitchPages(ByVal sender As System.Object, ByVal e As CustomControls.Wizard.AfterSwitchPagesEventArgs) Handles WizardControl.AfterSwitchPages
        Dim i As Integer

        If e.NewIndex = WizardControl.Pages.IndexOf(pgSelectLandEntity) Or e.NewIndex = WizardControl.Pages.IndexOf(pgBrowse) Then
            WizardControl.NextEnabled = False
        End If
        ' The land is only read on this forward step, so this relies on teren_index having been
        ' set on the land page.
        If e.NewIndex = WizardControl.Pages.IndexOf(pgReport) And e.OldIndex = WizardControl.Pages.IndexOf(pgSelectBuildsEntities) Then
            data_selected = New DXFEntities

            data_selected.Add(data_import.DXFEntities(teren_index))
            data_selected(0).Polygon.Name = "TEREN"

            For i = 0 To const_selected.Count - 1

                'creez data cu valorile din const_selected
                Dim parti() As Object = Split(CStr(const_selected.Item(i)), "_")
                ' Each building entity is added in const_selected order, so position i + 1 holds
                ' the i-th entry and gets the name "C" plus its number. For example, entries "7_1"
                ' and "2_3" give TEREN, then entity 7 named C1, then entity 2 named C3.
                data_selected.Add(data_import.DXFEntities(CInt(parti(0))))
                data_selected(i + 1).Polygon.Name = "C" & parti(1)
            Next
            m_DXFEntities = data_selected

        ElseIf e.NewIndex = WizardControl.Pages.IndexOf(pgSelectImm) Then
            ' With no land rows there is nothing to overwrite, so only the new-immovable option
            ' stays usable.
            If _cpfile.Land.Count = 0 Then
                rdNewImmovable.Checked = True
                rdOverwrite.Enabled = False
            Else
                rdOverwrite.Checked = True
                rdOverwrite.Enabled = True
                PopulateImmovables()
            End If

        End If
    End Sub

    Private Sub WizardControl_Cancel(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl.Cancel
        DialogResult = DialogResult.Cancel
        e.Cancel = False
    End Sub

    Private Sub WizardControl_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardControl.Finish
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs before the page changes and can cancel the move. Going forward from page 2, it confirms
    ''' the land polyline. Every move, forward or back, refills the target page through StepSelect.
    ''' Finishing from the immovable page validates the choice and runs the import, and pgFinish's
    ''' title shows whether the coordinates passed the range check.
    ''' </summary>
    Private Sub WizardControl_BeforeSwitchPages(ByVal sender As Object, ByVal e As CustomControls.Wizard.BeforeSwitchPagesEventArgs) Handles WizardControl.BeforeSwitchPages
        Dim raspuns As Integer
        If e.NewIndex > e.OldIndex Then ' Wizard in progress
            ' Cases are the old page indexes: 0 browse, 1 intermediate, 2 land selection.
            Select Case e.OldIndex
                Case 0
                    WizardControl.NextEnabled = False
                Case 1
                    WizardControl.NextEnabled = False


                Case 2
                    'verificam ca am selectat o polilinie, altfel nu continuam 
                    If lstEntities.SelectedIndex >= 0 Then
                        raspuns = MsgBox("Atribuiti aceasta polilinie terenului?", MsgBoxStyle.YesNo, "Info")
                        If raspuns = MsgBoxResult.Yes Then

                            If teren_index > 0 Then
                                raspuns = MsgBox("Ati mai atribuit alta polilinie terenului." & vbCr & "Doriti sa suprascrieti?", MsgBoxStyle.YesNo, "Info")
                                If raspuns = MsgBoxResult.Yes Then

                                    teren_index = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexCollection
                                Else
                                    ' Declining to overwrite the earlier land choice keeps the
                                    ' wizard on the land page.
                                    e.Cancel = True
                                    Exit Sub
                                End If

                            Else
                                teren_index = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexCollection
                            End If

                        Else
                            e.Cancel = True
                            Exit Sub
                        End If

                    End If


            End Select
            ' The list for the new page is rebuilt from teren_index and const_selected, so changes
            ' made on earlier pages appear when moving forward or back.
            StepSelect(e.NewIndex, True)
        Else ' Wizard in regress
            StepSelect(e.NewIndex, True)
        End If

        If e.NewIndex = WizardControl.Pages.IndexOf(pgFinish) And e.OldIndex = WizardControl.Pages.IndexOf(pgSelectImm) Then
            If rdOverwrite.Checked Then 'Overwrite
                If lstImmovables.SelectedIndex < 0 Then
                    MsgBox("Selectati un imobil din lista pentru a suprascrie.", MsgBoxStyle.Information, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If


                ' No is the only answer that cancels here; any other result of the Yes/No box
                ' proceeds.
                Dim del_answer As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa inlocuiti imobilul selectat?" & vbNewLine & "Toate datele asociate imobilului vor fi pierdute.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Import fisier CP v1.0")

                If del_answer = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Daca ajung aici pot sterge vechiul imobil
                Dim landID As Integer = CInt(lstImmovables.SelectedValue)
                ' ISNEW and the paper numbers are read before DeleteLand removes the row, and are
                ' passed into ConvertDXFToCPXML so the new land row carries them forward under the
                ' same LANDID.
                Dim isnew As Boolean = _cpfile.Land.FindByLANDID(landID).ISNEW

                'Check pentru operation types
                If Not CType(Owner, frmMain).CheckbyOperation(False, isnew, False) Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Get cad, cf and topo no for land
                Dim oldcadno As String = _cpfile.Land.FindByLANDID(landID).PAPERCADNO
                Dim oldcf As String = _cpfile.Land.FindByLANDID(landID).PAPERLANDBOOKNO
                Dim oldtopo As String = _cpfile.Land.FindByLANDID(landID).TOPONO


                ' DeleteLand runs only when the land coordinates pass the same range check that
                ' ConvertDXFToCPXML applies, so a refused import leaves the selected land in place.
                If LandInExtent() Then CType(Owner, frmMain).DeleteLand(CInt(lstImmovables.SelectedValue))

                ConvertDXFToCPXML(landID, isnew, oldcadno, oldcf, oldtopo)

                'se reatribuie ISNEW pentru ca s-ar putea ca terenul redivizat sa fie NOU
                If _cpfile.Land.FindByLANDID(landID) IsNot Nothing Then
                    _cpfile.Land.FindByLANDID(landID).ISNEW = isnew
                End If

                ' booExtentOK is set by ConvertDXFToCPXML: False when the land vertices are out of
                ' range and nothing was imported.
                If Not booExtentOK Then
                    pgFinish.Title = "Polilinia nu a fost importata !"
                Else
                    pgFinish.Title = "Polilinie importata cu succes !"
                End If

                e.Cancel = False

            ElseIf rdNewImmovable.Checked Then
                If cmbImmovabletype.SelectedIndex < 0 Then
                    MsgBox("Selectati tipul imobilului.", MsgBoxStyle.Information, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If
                ' An old immovable (type value False) needs a cadastral or topographic number; for
                ' example, an old type with both boxes blank is refused, while one with only the
                ' topo number filled passes.
                If Trim(txtCadastralNumber.Text) = "" And cmbImmovabletype.SelectedValue = False And Trim(txtTopoNo.Text) = "" Then
                    MsgBox("Completati numarul cadastral sau topografic al imobilului vechi.", MsgBoxStyle.Exclamation, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If

                'Check pentru operation types
                If Not CType(Owner, frmMain).CheckbyOperation(True, cmbImmovabletype.SelectedValue, False) Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' Called with no arguments, so oldLandID is 0 and the land row's fields come from
                ' the new-immovable controls.
                ConvertDXFToCPXML()

                If Not booExtentOK Then
                    pgFinish.Title = "Polilinia nu a fost importata !"
                Else
                    pgFinish.Title = "Polilinie importata cu succes !"
                End If

                e.Cancel = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes m_DXFEntities into the CP tables: one land row from entity 0, one building row for
    ''' each later entity, and a point row for each kept vertex. With a nonzero oldLandID, the land
    ''' reuses that ID and the given ISNEW and paper numbers; otherwise these come from the
    ''' immovable-type combo and text boxes. booExtentOK reports whether the import ran.
    ''' </summary>
    Private Sub ConvertDXFToCPXML(Optional ByVal oldLandID As Integer = 0, Optional ByVal isnew As Boolean = False, Optional ByVal oldcad As String = "", Optional ByVal oldcf As String = "", Optional ByVal oldtopo As String = "")
        Dim i As Integer
        Dim j As Integer
        Dim landRow As CPXML.LandRow
        Dim pointRow As CPXML.PointsRow
        Dim buildingRow As CPXML.BuildingRow
        Dim pointRowBuild As CPXML.PointsRow
        booExtentOK = True
        ' Verificare daca coordonatele sunt introduse in limitele legale
        ' A vertex out of range stops the import before any row is added.
        If Not LandInExtent() Then
            MsgBox("Coordonatele introduse pentru aceasta entitate grafica sunt in afara domeniului de definire al Romaniei", MsgBoxStyle.Critical, "Input incorect")
            booExtentOK = False
            Exit Sub
        End If


        ' adaugare land
        landRow = _cpfile.Land.NewLandRow()

        'Daca sunt EXPERTIZA sau RECEPTIE
        If oldLandID <> 0 Then
            landRow.LANDID = oldLandID
            landRow.ISNEW = isnew
            landRow.PAPERCADNO = oldcad
            landRow.PAPERLANDBOOKNO = oldcf
            landRow.TOPONO = oldtopo
        Else
            landRow.ISNEW = CType(cmbImmovabletype.SelectedValue, Boolean)
            If Not cmbImmovabletype.SelectedValue Then
                landRow.TOPONO = txtTopoNo.Text
                landRow.PAPERCADNO = txtCadastralNumber.Text
                landRow.PAPERLANDBOOKNO = txtLandbookNumber.Text
            End If
        End If

        ' Area and land coordinates are rounded to the shared areadecimals and coorddecimals
        ' settings; building coordinates below are written unrounded.
        landRow.MEASUREDAREA = Math.Round(m_DXFEntities(0).Polygon.Area, areadecimals)
        landRow.FILEID = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEID
        _cpfile.Land.AddLandRow(landRow)


        ' adaugare puncte land
        For j = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            Dim DeletePoint As Boolean
            If j > 0 Then
                ' eliminam cel puin puncte suprapuse sau duble
                DeletePoint = (m_DXFEntities(0).Polygon.Points.Item(j).X = m_DXFEntities(0).Polygon.Points.Item(j - 1).X) And _
                    (m_DXFEntities(0).Polygon.Points.Item(j).Y = m_DXFEntities(0).Polygon.Points.Item(j - 1).Y)
                If Not DeletePoint Then
                    pointRow = _cpfile.Points.NewPointsRow
                    ' Land points are numbered by counting this land's existing point rows and
                    ' adding 1, so the kept vertices get 1, 2, 3 and so on with no gaps left by
                    ' skipped duplicates.
                    pointRow.NO = _cpfile.Points.Select("IMMOVABLEID=" & landRow.LANDID).Length + 1
                    pointRow.X = Math.Round(CType(m_DXFEntities(0).Polygon.Points.Item(j).X, Double), coorddecimals)
                    pointRow.Y = Math.Round(CType(m_DXFEntities(0).Polygon.Points.Item(j).Y, Double), coorddecimals)
                    pointRow.IMMOVABLEID = landRow.LANDID
                    _cpfile.Points.AddPointsRow(pointRow)

                End If
            End If
        Next

        ' Entities from index 1 on are buildings. BUILDNO comes from the name set on the report
        ' page: "C12" gives 12.
        For j = 1 To m_DXFEntities.Count - 1
            'Polilinia 0 este LAND
            buildingRow = _cpfile.Building.NewBuildingRow
            buildingRow.LANDID = landRow.LANDID
            buildingRow.BUILDNO = CInt(Replace(UCase(m_DXFEntities(j).Polygon.Name), "C", ""))
            _cpfile.Building.AddBuildingRow(buildingRow)
            For i = 0 To m_DXFEntities(j).Polygon.Points.Count - 1
                Dim DeletePoint As Boolean
                If i > 0 Then
                    ' eliminam cel puin puncte suprapuse sau duble
                    DeletePoint = (m_DXFEntities(j).Polygon.Points.Item(i).X = m_DXFEntities(j).Polygon.Points.Item(i - 1).X) And _
                        (m_DXFEntities(j).Polygon.Points.Item(i).Y = m_DXFEntities(j).Polygon.Points.Item(i - 1).Y)
                    If Not DeletePoint Then
                        pointRowBuild = _cpfile.Points.NewPointsRow
                        ' Building points keep the vertex's own No rather than being renumbered,
                        ' so a skipped duplicate leaves a gap in the numbering.
                        pointRowBuild.NO = m_DXFEntities(j).Polygon.Points.Item(i).No
                        pointRowBuild.X = CType(m_DXFEntities(j).Polygon.Points.Item(i).X, Double)
                        pointRowBuild.Y = CType(m_DXFEntities(j).Polygon.Points.Item(i).Y, Double)
                        pointRowBuild.BUILDINGID = buildingRow.BUILDINGID
                        _cpfile.Points.AddPointsRow(pointRowBuild)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' While pan mode is on, the zoom buttons, layer combo and land list are disabled, so the map
    ''' receives only pan input until the button is released.
    ''' </summary>
    Private Sub cmdPan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPan.CheckedChanged
        cmdZoomIn.Enabled = Not cmdPan.Checked
        cmdZoomSelected.Enabled = Not cmdPan.Checked
        cmdZoomOut.Enabled = Not cmdPan.Checked
        cmbLayers.Enabled = Not cmdPan.Checked
        lstEntities.Enabled = Not cmdPan.Checked

        If cmdPan.Checked Then
            Map1.ButtonIndex = MapControl.ButtonsType.Pan
        Else
            Map1.ButtonIndex = MapControl.ButtonsType.None
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the buildings page and Map2.
    ''' </summary>
    Private Sub cmdPanc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPanC.CheckedChanged
        cmdZoomInC.Enabled = Not cmdPanC.Checked
        cmdZoomSelectedC.Enabled = Not cmdPanC.Checked
        cmdZoomOutC.Enabled = Not cmdPanC.Checked
        lstEntities2.Enabled = Not cmdPanC.Checked


        If cmdPanC.Checked Then
            Map2.ButtonIndex = MapControl.ButtonsType.Pan
        Else
            Map2.ButtonIndex = MapControl.ButtonsType.None
        End If
    End Sub

    ''' <summary>
    ''' Starts with an empty importer and an unselected immovable-type combo, and clears
    ''' DialogResult so only Finish or Cancel sets the form's result.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        data_import = New DXFImport
        DlgFile1.Title = "Selectati Fisierul DXF"
        DlgFile1.Filter = "Fisier DXF | *.DXF"
        txtOpenFile.Text = ""
        DialogResult = Windows.Forms.DialogResult.None
        PopulateDictionaries()
        StepSelect(0, True)

    End Sub

    ''' <summary>
    ''' pagina is the wizard page index being entered; only pages 2, 3 and 4 have lists to fill.
    ''' </summary>
    Private Sub StepSelect(ByVal pagina As Integer, Optional ByVal withmap As Boolean = True)
        Dim i As Integer
        Dim blnAdd As Boolean
        Dim itm As ListItems
        Dim parti() As Object
        Dim j As Integer

        Select Case pagina
            ' Land page: fills cmbLayers with each distinct layer name once, in first-seen order,
            ' and leaves no layer selected so the user must pick one.
            Case 2
                lstEntities.Items.Clear()
                cmbLayers.Items.Clear()
                last_sel = 0
                'incarcam layerele
                For i = 0 To data_import.DXFEntities.Count - 1
                    blnAdd = True
                    For j = 0 To cmbLayers.Items.Count - 1
                        If cmbLayers.Items(j) = data_import.DXFEntities(i).LayerName Then
                            blnAdd = False
                        End If
                    Next
                    If blnAdd Then
                        cmbLayers.Items.Add(data_import.DXFEntities(i).LayerName)
                    End If
                Next

                cmbLayers.Text = "Alegeti stratul ..."
                cmbLayers.SelectedIndex = -1
                If withmap Then Load_Map(0)


            ' Buildings page: the rows are TEREN first when a land is chosen, then the stored
            ' buildings in const_selected order, then every remaining entity as "Polilinia i".
            ' IndexMap points each row at its polygon in Map2.Elements, which Load_Map(1) fills in
            ' that layout.
            Case 3 ' upadate constructiile selectate
                last_sel = 0

                Dim newconst As New ArrayList
                cmdAsociate.Enabled = False
                lstEntities2.Items.Clear()
                'inseram in lista terenul selectat
                If teren_index >= 0 Then

                    itm = New ListItems
                    itm.Value = "TEREN"
                    itm.IndexCollection = teren_index
                    itm.IndexMap = lstEntities2.Items.Count
                    lstEntities2.Items.Add(itm)
                End If
                'inseram in list constructiile selectate (exista in const_selected)
                For i = 0 To const_selected.Count - 1
                    parti = Split(CStr(const_selected.Item(i)), "_")
                    itm = New ListItems
                    itm.Value = "C" & parti(1)
                    itm.IndexCollection = parti(0)
                    itm.IndexMap = Map2Index(CInt(parti(0)))
                    lstEntities2.Items.Add(itm)
                Next

                'adaugam toate poliliniile care nu au fost pana acum aduagate in constructii
                For i = 0 To data_import.DXFEntities.Count - 1
                    blnAdd = True
                    ' Entities already listed as TEREN or as a building are skipped, so each
                    ' entity appears once.
                    For j = 0 To lstEntities2.Items.Count - 1
                        If CType(lstEntities2.Items(j), ListItems).IndexCollection = i Then
                            blnAdd = False
                            Exit For
                        End If
                    Next
                    If blnAdd Then
                        itm = New ListItems
                        itm.Value = "Polilinia " & i
                        itm.IndexMap = Map2Index(i)
                        itm.IndexCollection = i
                        lstEntities2.Items.Add(itm)
                        Application.DoEvents()
                    End If
                Next

                If withmap Then Load_Map(1)


            ' Report page: one line naming the land entity, then one line per building in
            ' ascending building-number order.
            Case 4
                lstRaport.Items.Clear()
                lstRaport.Items.Add("Terenul polilinia numarul " & teren_index)
                lstRaport.Items.Add("----------------------------")
                For i = 0 To const_selected.Count - 1
                    parti = Split(CStr(const_selected.Item(i)), "_")
                    lstRaport.Items.Add("Constructia C" & parti(1) & " coresponde poliliniei " & parti(0))
                Next


        End Select


    End Sub

    ''' <summary>
    ''' Imports the polylines of the chosen file and reports the result in lblNote: red bold text
    ''' with Next disabled when none were found, plain text with Next enabled otherwise. Nothing
    ''' happens when no file name is set.
    ''' </summary>
    Private Sub Load_Data()
        Dim fnt As Font

        lstEntities.Items.Clear()
        If Len(data_import.DXFFileName) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            nr_impentities = 0
            data_import.ImportDXF()
            Me.Cursor = Cursors.Default

            If data_import.DXFEntities.Count = 0 Then
                lblNote.ForeColor = Color.Red
                fnt = lblNote.Font
                lblNote.Font = New Font(fnt.FontFamily, fnt.Size, (FontStyle.Bold), fnt.Unit)
                lblNote.Text = "Nota:" & vbCrLf & "Nu s-au gasit entitati de tip polilinie in fisierul selectat !"
                WizardControl.NextEnabled = False
            Else
                lblNote.ForeColor = Color.Black
                fnt = lblNote.Font
                lblNote.Font = New Font(fnt.FontFamily, fnt.Size, (FontStyle.Regular), fnt.Unit)
                lblNote.Text = "Nota:" & vbCrLf & "Au fost gasite entitati de tip polilinie in fisierul selectat !"
                WizardControl.NextEnabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Makes each entity's point list a closed ring and keeps only entities left with more than two
    ''' points. Kept points are renumbered from 0 in order, and data_import's collection is replaced
    ''' by the kept entities in their original order.
    ''' </summary>
    Private Sub Verify_Coordinates()
        Dim data_selected As New DXFEntities
        Dim i As Integer
        Dim j As Integer

        Dim points As PointsGDI

        For i = 0 To data_import.DXFEntities.Count - 1
            points = New PointsGDI
            points.RemoveAll()
            For j = 0 To data_import.DXFEntities.Item(i).Polygon.Points.Count - 1
                points.Add(data_import.DXFEntities.Item(i).Polygon.Points.Item(j))
            Next

            If (points.Item(points.Count - 1).X <> points.Item(0).X) Or (points.Item(points.Count - 1).Y <> points.Item(0).Y) Then
                points.Add(points.Item(points.Count - 1))
                points.Item(points.Count - 1).No = points.Count
            End If

            If points.Count > 2 Then
                data_import.DXFEntities.Item(i).Polygon.Points.RemoveAll()
                For j = 0 To points.Count - 1
                    points.Item(j).No = CStr(j)
                    data_import.DXFEntities.Item(i).Polygon.Points.Add(points.Item(j))
                Next
                'daca avem mai mult de 3 vertice adaugam in lista
                data_selected.Add(data_import.DXFEntities.Item(i))
            End If
        Next

        'punme in colectioa data_import ceea ce a fost adaugat in data_selected
        data_import.DXFEntities.RemoveAll()
        For i = 0 To data_selected.Count - 1
            data_import.DXFEntities.Add(data_selected.Item(i))
        Next

    End Sub

    ''' <summary>
    ''' Computes, over all points of all entities, the bounding box and a scale that fits it inside
    ''' Map2. The smaller of width/dx and height/dy is used so both directions fit, and centerx and
    ''' centery are the margins that centre the scaled box. For example, a 400x300 map and a 200x50
    ''' box give scales 2 and 6, so scara is 2, centerx is 0 and centery is (300 - 100) / 2 = 100.
    ''' </summary>
    Private Sub Calculate_Scale(ByRef scara As Double, ByRef minx As Double, ByRef miny As Double, ByRef centerx As Double, ByRef centery As Double)
        Dim maxx, maxy As Double
        Dim i, j As Integer
        With data_import.DXFEntities
            For i = 1 To .Count
                For j = 1 To .Item(i).Polygon.Points.Count
                    If i = 1 And j = 1 Then
                        minx = CType(.Item(i).Polygon.Points.Item(j).X, Double)
                        maxx = CType(.Item(i).Polygon.Points.Item(j).X, Double)
                        miny = CType(.Item(i).Polygon.Points.Item(j).Y, Double)
                        maxy = CType(.Item(i).Polygon.Points.Item(j).Y, Double)
                    Else
                        If .Item(i).Polygon.Points.Item(j).X < minx Then
                            minx = CType(.Item(i).Polygon.Points.Item(j).X, Double)
                        ElseIf .Item(i).Polygon.Points.Item(j).X > maxx Then
                            maxx = CType(.Item(i).Polygon.Points.Item(j).X, Double)
                        End If

                        If .Item(i).Polygon.Points.Item(j).Y < miny Then
                            miny = CType(.Item(i).Polygon.Points.Item(j).Y, Double)
                        ElseIf .Item(i).Polygon.Points.Item(j).Y > maxy Then
                            maxy = CType(.Item(i).Polygon.Points.Item(j).Y, Double)
                        End If
                    End If
                Next
            Next
        End With


        'calculam scara pentru centrarea pe mapa
        If Map2.Width / (maxx - minx) < Map2.Height / (maxy - miny) Then
            scara = Map2.Width / (maxx - minx)
        Else
            scara = Map2.Height / (maxy - miny)
        End If
        centerx = (Map2.Width - (maxx - minx) * scara) / 2
        centery = (Map2.Height - (maxy - miny) * scara) / 2
    End Sub

    ''' <summary>
    ''' Restyles the entity polygons and assigns them to a map: 0 draws the chosen layer on Map1,
    ''' and 1 draws every entity on Map2. In both maps the land is green, buildings are blue, both
    ''' at width 2, and all other polylines are black at width 1.
    ''' </summary>
    Private Sub Load_Map(ByVal map_index As Integer)
        Dim i, j As Integer
        Dim parti() As Object
        If map_index = 0 Then
            Dim pgs1 As New PolygonsGDI
            'liniie
            For i = 0 To data_import.DXFEntities.Count - 1
                If data_import.DXFEntities.Item(i).LayerName = cmbLayers.SelectedItem Then
                    Dim pg1 As PolygonGDI = data_import.DXFEntities.Item(i).Polygon
                    pg1.LineColor = Color.Black
                    pg1.LineWidth = 1
                    pg1.HighLightColor = Color.LightGreen
                    pg1.SelectedEntityColor = Color.Red
                    pg1.Name = ""
                    pg1.ID = i
                    pg1.ShowVertex = False
                    pg1.PointDiameter = 8
                    pg1.PointColor = Brushes.Blue
                    'daca este selectat terenul facem substitutia
                    If teren_index = i Then
                        pg1.LineColor = Color.Green
                        pg1.LineWidth = 2
                    End If
                    'verificam daca sunt constructii sectate sa le modificam
                    For j = 0 To const_selected.Count - 1
                        parti = Split(CStr(const_selected.Item(j)), "_")
                        If parti(0) = i Then
                            pg1.LineColor = Color.Blue
                            pg1.LineWidth = 2
                            Exit For
                        End If
                    Next

                    pgs1.Add(pg1)
                End If

            Next

            ' Map1's element positions follow the layer filter, so they match the IndexMap values
            ' set in cmbLayers_SelectedIndexChanged.
            Map1.Elements = pgs1

        ElseIf map_index = 1 Then
            Dim pgs2 As New PolygonsGDI
            'daca avem teren aduagat - adaugam
            If teren_index >= 0 Then
                Dim pg2 As PolygonGDI = data_import.DXFEntities.Item(teren_index).Polygon
                pg2.LineColor = Color.Green
                pg2.LineWidth = 2
                pg2.HighLightColor = Color.LightGreen
                pg2.SelectedEntityColor = Color.Red
                pg2.Name = ""
                pg2.ID = teren_index
                pg2.ShowVertex = False
                pg2.PointDiameter = 8
                pg2.PointColor = Brushes.Blue
                pgs2.Add(pg2)
            End If


            'liniile din dxf
            For i = 0 To data_import.DXFEntities.Count - 1
                If teren_index <> i Then
                    Dim pg3 As PolygonGDI = data_import.DXFEntities.Item(i).Polygon
                    pg3.LineColor = Color.Black
                    pg3.LineWidth = 1
                    pg3.HighLightColor = Color.LightGreen
                    pg3.SelectedEntityColor = Color.Red
                    pg3.Name = ""
                    pg3.ID = i
                    pg3.ShowVertex = False
                    pg3.PointDiameter = 8
                    pg3.PointColor = Brushes.Blue
                    If teren_index = i Then
                        pg3.LineColor = Color.Green
                        pg3.LineWidth = 2
                    End If
                    For j = 0 To const_selected.Count - 1
                        parti = Split(CStr(const_selected.Item(j)), "_")
                        If parti(0) = i Then
                            pg3.LineColor = Color.Blue
                            pg3.LineWidth = 2
                            Exit For
                        End If
                    Next
                    pgs2.Add(pg3)
                End If

            Next
            Map2.Elements = pgs2

        End If


    End Sub


    ''' <summary>
    ''' Highlights and centres the picked polyline on Map1 by clearing the Selected flag on all
    ''' elements and setting it on the row's IndexMap element, then lets the wizard continue.
    ''' </summary>
    Private Sub lstEntities_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEntities.SelectedIndexChanged
        Dim i As Integer

        If lstEntities.SelectedIndex < 0 Then Exit Sub

        last_sel = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap
        For i = 0 To Map1.Elements.Count - 1
            CType(Map1.Elements(i), PolygonGDI).Selected = False
        Next
        CType(Map1.Elements(CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap), PolygonGDI).Selected = True


        Map1.Center_Polygon(CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap)
        WizardControl.NextEnabled = True

    End Sub

    ''' <summary>
    ''' Does the same for Map2 on the buildings page, and enables the associate button only once a
    ''' row is picked.
    ''' </summary>
    Private Sub lstEntities2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEntities2.SelectedIndexChanged
        Dim i As Integer

        If lstEntities2.SelectedIndex < 0 Then Exit Sub

        last_sel = CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap
        For i = 0 To Map2.Elements.Count - 1
            CType(Map2.Elements(i), PolygonGDI).Selected = False
        Next
        CType(Map2.Elements(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap), PolygonGDI).Selected = True


        Map2.Center_Polygon(CType(lstEntities2.Items(lstEntities2.SelectedIndex), ListItems).IndexMap)
        cmdAsociate.Enabled = True
    End Sub

    ''' <summary>
    ''' Bubble-sorts const_selected by building number, repeating passes until one makes no swap.
    ''' For example, "4_3", "9_1" becomes "9_1", "4_3".
    ''' </summary>
    Private Sub sortare_constructii()
        Dim sorted As Boolean
        Dim i As Integer
        Dim parti, partiUrmator, aux As Object

        sorted = False

        While Not sorted
            sorted = True
            For i = 0 To const_selected.Count - 2
                parti = Split(CStr(const_selected(i)), "_")
                partiUrmator = Split(CStr(const_selected(i + 1)), "_")
                If CInt(partiUrmator(1)) < CInt(parti(1)) Then
                    aux = const_selected(i)
                    const_selected(i) = const_selected(i + 1)
                    const_selected(i + 1) = aux
                    sorted = False
                End If
            Next
        End While

    End Sub

    ''' <summary>
    ''' Turns an entity index into its Map2 element position, where the land sits at 0. Entities
    ''' before the land shift up one and later ones keep their index. With teren_index 3, entity 0
    ''' maps to 1 and entity 2 to 3, while entity 4 stays 4; with no land (-1), every index maps to
    ''' itself.
    ''' </summary>
    Private Function Map2Index(ByVal entityIndex As Integer) As Integer
        If entityIndex < teren_index Then Return entityIndex + 1
        Return entityIndex
    End Function

    ''' <summary>
    ''' Only the land polygon (entity 0) is checked. X must lie in 100000..1000000 and Y in
    ''' 200000..1100000; a vertex with X = 99999.9 fails. Building vertices are not checked.
    ''' </summary>
    Private Function LandInExtent() As Boolean
        For i As Integer = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            If m_DXFEntities(0).Polygon.Points.Item(i).X < 100000 Or m_DXFEntities(0).Polygon.Points.Item(i).X > 1000000 Or _
                m_DXFEntities(0).Polygon.Points.Item(i).Y < 200000 Or m_DXFEntities(0).Polygon.Points.Item(i).Y > 1100000 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Zooms Map1 to the polygon of the selected land-page row, and does nothing when no row is
    ''' selected.
    ''' </summary>
    Private Sub cmdZoomSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomSelected.Click
        If lstEntities.SelectedIndex >= 0 Then
            Map1.Zoom_Polygon(CType(lstEntities.SelectedItem, ListItems).IndexMap)
        End If
    End Sub

    ''' <summary>
    ''' The zoom mode is set only around the ButtonSelect(0) call and is put back to None
    ''' afterwards, so the map is not left in a zoom mode after the click.
    ''' </summary>
    Private Sub cmdZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomIn
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    Private Sub cmdZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomOut.Click
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomOut
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    ''' <summary>
    ''' Zooms Map2 to the selected buildings-page row, using the row's IndexMap into Map2.Elements.
    ''' </summary>
    Private Sub cmdZoomSelectedC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomSelectedC.Click
        If lstEntities2.SelectedIndex >= 0 Then
            Map2.Zoom_Polygon(CType(lstEntities2.SelectedItem, ListItems).IndexMap)
        End If
    End Sub

    Private Sub cmdZoomInC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomInC.Click
        Map2.ButtonIndex = MapControl.ButtonsType.ZoomIn
        Map2.ButtonSelect(0)
        Map2.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    Private Sub cmdZoomOutC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomOutC.Click
        Map2.ButtonIndex = MapControl.ButtonsType.ZoomOut
        Map2.ButtonSelect(0)
        Map2.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    ''' <summary>
    ''' The two radio handlers enable only the group box that matches the checked option.
    ''' </summary>
    Private Sub rdNewImmovable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdNewImmovable.CheckedChanged
        If rdNewImmovable.Checked Then
            grpNewImmovable.Enabled = True
            grpOverwrite.Enabled = False
        End If
    End Sub
    Private Sub rdOverwrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdOverwrite.CheckedChanged
        If rdOverwrite.Checked Then
            grpNewImmovable.Enabled = False
            grpOverwrite.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills lstImmovables with the CP file's land rows, using LANDID as the value and a label
    ''' numbered by row position from 1. For TECH_APPROVAL and JUDICIAL_EXPERTISE files the label is
    ''' "Receptie tehnica n"; for other operation types it marks each land as new or old from ISNEW.
    ''' </summary>
    Private Sub PopulateImmovables()
        Dim dt As New DataTable
        Dim idCol As DataColumn = New DataColumn("ID")
        Dim nrtipCol As DataColumn = New DataColumn("NUMAR_TIP")

        dt.Columns.Add(idCol)
        dt.Columns.Add(nrtipCol)

        Dim cuNouVechi As Integer
        If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" OrElse _
           _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
            cuNouVechi = 0
        Else
            cuNouVechi = 1
        End If

        ' cuNouVechi is an Integer used as a condition, so 1 selects the new/old labels and 0 the
        ' other branch.
        If cuNouVechi Then
            For i As Integer = 0 To _cpfile.Land.Count - 1
                Dim dtr As DataRow = dt.NewRow
                dtr.Item("ID") = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                    dtr.Item("NUMAR_TIP") = "Imobil " & (i + 1).ToString & " - nou"
                Else
                    dtr.Item("NUMAR_TIP") = "Imobil " & (i + 1).ToString & " - vechi"
                End If
                dt.Rows.Add(dtr)
            Next

        Else 'Receptie
            For i As Integer = 0 To _cpfile.Land.Count - 1
                Dim dtr As DataRow = dt.NewRow
                dtr.Item("ID") = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                dtr.Item("NUMAR_TIP") = "Receptie tehnica " & (i + 1).ToString
                dt.Rows.Add(dtr)
            Next
        End If

        ' ValueMember is set before DataSource, so SelectedValue is the LANDID that the overwrite
        ' path reads.
        lstImmovables.ValueMember = "ID"
        lstImmovables.DisplayMember = "NUMAR_TIP"
        lstImmovables.DataSource = dt

    End Sub

    ''' <summary>
    ''' Binds the immovable-type combo to two rows: "Imobil nou" with value True and "Imobil vechi"
    ''' with value False. These Boolean values become the land's ISNEW flag. No row is left
    ''' selected, so the finish step requires an explicit choice.
    ''' </summary>
    Private Sub PopulateDictionaries()

        Dim imm_dt As New DataTable
        Dim imm_Tipcol As New DataColumn("Tip", GetType(System.String))
        Dim imm_vlcol As New DataColumn("Valoare", GetType(Boolean))

        Dim dtr As DataRow

        imm_dt.Columns.Add(imm_Tipcol)
        imm_dt.Columns.Add(imm_vlcol)
        '''''''''''''''''''''''''''''''' 1
        dtr = imm_dt.NewRow
        dtr.Item("Tip") = "Imobil nou"
        dtr.Item("Valoare") = True
        imm_dt.Rows.Add(dtr)
        '''''''''''''''''''''''''''''''' 2
        dtr = imm_dt.NewRow
        dtr.Item("Tip") = "Imobil vechi"
        dtr.Item("Valoare") = False
        imm_dt.Rows.Add(dtr)

        '' Set control source
        cmbImmovabletype.DisplayMember = "Tip"
        cmbImmovabletype.ValueMember = "Valoare"
        cmbImmovabletype.DataSource = imm_dt
        cmbImmovabletype.SelectedIndex = -1

    End Sub

#End Region

    ''' <summary>
    ''' The paper-number boxes are enabled only for an old immovable (value False), the only case in
    ''' which ConvertDXFToCPXML copies them into the land row.
    ''' </summary>
    Private Sub cmbImmovabletype_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImmovabletype.SelectedValueChanged
        ' only on screen for user

        If Not IsNothing(cmbImmovabletype.SelectedValue) Then
            If cmbImmovabletype.SelectedValue = True Then
                txtCadastralNumber.Enabled = False
                txtLandbookNumber.Enabled = False
                txtTopoNo.Enabled = False
            Else
                txtCadastralNumber.Enabled = True
                txtLandbookNumber.Enabled = True
                txtTopoNo.Enabled = True
            End If
        End If
    End Sub

    Private Sub pgInFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgInFo.Click

    End Sub
End Class
