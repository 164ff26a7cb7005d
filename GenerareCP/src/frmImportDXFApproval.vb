''' <summary>
''' Imports a polyline from a DXF file as the land boundary of a record in the shared _cpfile
''' dataset, through a multi-page wizard. The user picks a file (cmdOpenFile_Click, Load_Data) and
''' then a layer. The polylines of that layer are listed in lstEntities and drawn on Map1 in the
''' same order, so each list item's IndexMap is also its map element index. Leaving the selection
''' page stores the confirmed entity's index in teren_index, and entering the immovable page copies
''' that entity into m_DXFEntities as "TEREN". On the switch to the finish page, ConvertDXFToCPXML
''' writes a Land row and its Points rows, either as a new immovable or replacing a chosen one whose
''' LANDID and paper numbers are carried over, and booExtentOK picks the finish page title.
''' </summary>
Public Class frmImportDXFApproval
    ''' <summary>
    ''' Collection that becomes m_DXFEntities when the immovable page opens; it is rebuilt there
    ''' holding only the land entity.
    ''' </summary>
    Dim data_selected As New DXFEntities
    ''' <summary>
    ''' Index into data_import.DXFEntities of the polyline chosen as land; -1 means none. It is
    ''' reset to -1 when a new file is opened or another layer is picked.
    ''' </summary>
    Dim teren_index As Int32 = -1
    ''' <summary>
    ''' Holds strings of the form "entityIndex_number", which are split on the underscore by the
    ''' layer list, Load_Map and sortare_constructii.
    ''' </summary>
    Dim const_selected As New ArrayList
    Dim open_file As String
    ''' <summary>
    ''' Holds the DXF file name and the imported entities; cmdOpenFile_Click replaces it with a
    ''' fresh instance before each file choice.
    ''' </summary>
    Public data_import As New DXFImport
    ''' <summary>
    ''' Input of ConvertDXFToCPXML: element 0 is the land polygon, and any further elements are
    ''' buildings whose names give the building number.
    ''' </summary>
    Public m_DXFEntities As DXFEntities
    Dim nr_impentities As Int32
    Dim _filename As String
    Dim nr_const As Int32

    Dim last_sel As Int32
    Dim scara, minx, miny, centerx, centery As Double
    Dim mapfunct As Integer

    Dim ms_x, ms_y

    Private Sub cmbLayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLayers.SelectedIndexChanged
        Dim blnAdd As Boolean
        Dim parti
        Dim i As Int32

        ' Picking another layer discards any land or construction choice made on the previous
        ' layer.
        const_selected = New ArrayList
        teren_index = -1
        lstEntities.Items.Clear()
        ToolStrip1.Enabled = True

        If teren_index > 0 Then
            If data_import.DXFEntities(teren_index).LayerName = cmbLayers.Items(cmbLayers.SelectedIndex) Then
                Dim itm As New ListItems
                itm.Value = "TEREN"
                itm.IndexCollection = teren_index
                lstEntities.Items.Add(itm)
            End If
        End If
        For i = 0 To const_selected.Count - 1
            parti = Split(const_selected(i), "_")
            Dim itm As New ListItems
            itm.Value = "C" & parti(1)
            itm.IndexCollection = parti(0)
            lstEntities.Items.Add(itm)
        Next

        ' Each entity on the chosen layer is listed once. IndexMap is the item's position in the
        ' list, which equals its element index in Map1 because Load_Map adds the same layer's
        ' entities in the same ascending order.
        For k = 0 To data_import.DXFEntities.Count - 1
            If data_import.DXFEntities(k).LayerName = cmbLayers.SelectedItem Then
                blnAdd = True
                ' Skips an entity already listed under the same collection index.
                For i = 0 To lstEntities.Items.Count - 1
                    If CType(lstEntities.Items(i), ListItems).IndexCollection = k Then
                        blnAdd = False
                        Exit For
                    End If
                Next
                If blnAdd Then
                    Dim itm As New ListItems
                    itm.Value = "Polilinia " & k
                    itm.IndexMap = lstEntities.Items.Count
                    itm.IndexCollection = k
                    lstEntities.Items.Add(itm)
                End If
            End If
            ' DoEvents keeps the form responsive while the entities are scanned.
            Application.DoEvents()
        Next
        last_sel = 0
        Load_Map(0)
        ' Next stays off until an entity is clicked; lstEntities_SelectedIndexChanged turns it
        ' back on.
        WizardControl.NextEnabled = False

    End Sub

    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click
        ' A fresh importer is made for each attempt so that entities from an earlier file are not
        ' mixed in.
        If Not data_import Is Nothing Then
            data_import = New DXFImport
        End If
        DlgFile1.ShowDialog(Me)
        If Not DlgFile1.FileName = "" Then
            data_import.DXFFileName = DlgFile1.FileName
            WizardControl.NextEnabled = True
        End If
        txtOpenFile.Text = data_import.DXFFileName
        ' Load_Data runs after Next is enabled, so its verdict wins: a file without polylines
        ' turns Next off again.
        Load_Data()
        ' Selections from a previous file refer to old entity indexes, so they are reset.
        nr_const = 1
        const_selected = New ArrayList
        teren_index = -1
    End Sub

    Private Sub WizardControl_AfterSwitchPages(ByVal sender As Object, ByVal e As CustomControls.Wizard.AfterSwitchPagesEventArgs) Handles WizardControl.AfterSwitchPages
        ' These pages need a user action, a file or an entity, before Next can be used.
        If e.NewIndex = WizardControl.Pages.IndexOf(pgSelectLandEntity) Or _
        e.NewIndex = WizardControl.Pages.IndexOf(pgBrowse) Then
            WizardControl.NextEnabled = False
        End If

        If e.NewIndex = WizardControl.Pages.IndexOf(pgSelectImm) Then
            ' Without any land rows there is nothing to overwrite, so only the new-immovable
            ' option is offered.
            If _cpfile.Land.Count = 0 Then
                rdNewImmovable.Checked = True
                rdOverwrite.Enabled = False
            Else
                rdOverwrite.Checked = True
                rdOverwrite.Enabled = True
                PopulateImmovables()
            End If

            ' teren_index must be set by now; it is assigned when leaving the entity page in
            ' BeforeSwitchPages. The name TEREN marks element 0 as the land polygon for
            ' ConvertDXFToCPXML.
            data_selected = New DXFEntities
            data_selected.Add(data_import.DXFEntities(teren_index))
            data_selected(0).Polygon.Name = "TEREN"
            m_DXFEntities = data_selected


        End If
    End Sub

    Private Sub WizardControl_Cancel(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl.Cancel
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        e.Cancel = False
    End Sub

    Private Sub WizardControl_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardControl.Finish
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub WizardControl_BeforeSwitchPages(ByVal sender As Object, ByVal e As CustomControls.Wizard.BeforeSwitchPagesEventArgs) Handles WizardControl.BeforeSwitchPages
        Dim raspuns As Integer
        ' Moving forward from the first two pages turns Next off, so the new page enables it only
        ' after its input is given.
        If e.NewIndex > e.OldIndex Then
            Select Case e.OldIndex
                Case 0
                    WizardControl.NextEnabled = False
                Case 1
                    WizardControl.NextEnabled = False
                Case 2
                    ' With an item selected, the user confirms it as the land polyline; declining
                    ' either question cancels the switch and keeps the old teren_index.
                    If Not lstEntities.SelectedIndex < 0 Then
                        raspuns = MsgBox("Atribuiti aceasta polilinie lucrarii tehnice?", MsgBoxStyle.YesNo, "Info")
                        If raspuns = MsgBoxResult.Yes Then
                            If teren_index > 0 Then
                                raspuns = MsgBox("Ati mai atribuit alta polilinie lucrarii tehnice." & vbCr & "Doriti sa suprascrieti?", MsgBoxStyle.YesNo, "Info")
                                If raspuns = MsgBoxResult.Yes Then
                                    teren_index = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexCollection
                                Else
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
            ' StepSelect rebuilds the layer combo whenever page 2 is entered, in either direction.
            StepSelect(e.NewIndex, True)
        Else
            StepSelect(e.NewIndex, True)

        End If

        ' Only the switch from the immovable page to the finish page writes data, and it runs
        ' after the forward checks above.
        If e.NewIndex = WizardControl.Pages.IndexOf(pgFinish) And _
        e.OldIndex = WizardControl.Pages.IndexOf(pgSelectImm) Then
            If rdOverwrite.Checked Then
                If lstImmovables.SelectedIndex < 0 Then
                    MsgBox("Selectati o lucrare tehnica din lista pentru a suprascrie.", MsgBoxStyle.Information, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If
                Dim del_answer As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa inlocuiti lucrarea tehnica selectata?" & vbCrLf & "Toate datele asociate lucrarii tehnice vor fi pierdute.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Import fisier CP v1.0")
                If del_answer = vbNo Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' The value comes from the ID column filled in PopulateImmovables, whose values
                ' are held as text, so CInt turns it back into the LANDID.
                Dim immId As Integer = CInt(lstImmovables.SelectedValue)
                Dim oldNew As Boolean
                Dim oldCad, oldLb, oldTopo As String

                ' The ISNEW flag of the land being replaced is read before the land is deleted,
                ' both for the permission check and to carry it over.
                oldNew = _cpfile.Land.FindByLANDID(immId).ISNEW

                ' The owner must be the frmMain instance; a false check cancels the switch before
                ' anything is deleted.
                If Not CType(Owner, frmMain).CheckbyOperation(False, oldNew, False) Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' The paper cadastral, land book and topo numbers are kept so that the new row
                ' inherits them.
                oldCad = _cpfile.Land.FindByLANDID(immId).PAPERCADNO
                oldLb = _cpfile.Land.FindByLANDID(immId).PAPERLANDBOOKNO
                oldTopo = _cpfile.Land.FindByLANDID(immId).TOPONO

                ' The old land is deleted before conversion so its LANDID is free for the new row,
                ' but only when every vertex is in range, so a rejected polyline keeps the old land.
                If LandInExtent() Then
                    CType(Owner, frmMain).DeleteLand(CInt(lstImmovables.SelectedValue))
                End If

                ConvertDXFToCPXML(immId, oldNew, oldCad, oldLb, oldTopo)

                ' The conversion returns without adding a land row when a coordinate is out of
                ' range; the old row is then kept. The old ISNEW flag is restored only when
                ' the row exists.
                If Not _cpfile.Land.FindByLANDID(immId) Is Nothing Then
                    _cpfile.Land.FindByLANDID(immId).ISNEW = oldNew
                End If
                If booExtentOK = False Then
                    pgFinish.Title = "Polilinia nu a fost importata !"
                Else
                    pgFinish.Title = "Polilinie importata cu succes !"
                End If
                e.Cancel = False
            ElseIf rdNewImmovable.Checked Then
                ' A new immovable is checked as new, and ConvertDXFToCPXML with no arguments
                ' creates a row with ISNEW set to True.
                If Not CType(Owner, frmMain).CheckbyOperation(True, True, False) Then
                    e.Cancel = True
                    Exit Sub
                End If
                ConvertDXFToCPXML()
                If booExtentOK = False Then
                    pgFinish.Title = "Polilinia nu a fost importata !"
                Else
                    pgFinish.Title = "Polilinie importata cu succes !"
                End If
                e.Cancel = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes m_DXFEntities to _cpfile: one Land row from element 0 with its boundary Points, then
    ''' one Building row with its Points for each further element. A nonzero oldLandID reuses that
    ''' LANDID with the given ISNEW flag and paper numbers; zero makes a new land marked ISNEW.
    ''' </summary>
    Private Sub ConvertDXFToCPXML(Optional ByVal oldLandID As Integer = 0, Optional ByVal isnew As Boolean = False, Optional ByVal oldcad As String = "", Optional ByVal oldcf As String = "", Optional ByVal oldtopo As String = "")
        Dim land As CPXML.LandRow
        Dim point As CPXML.PointsRow
        Dim i As Integer
        Dim j As Integer
        Dim buildingRow As CPXML.BuildingRow
        Dim pointRowBuild As CPXML.PointsRow
        ' booExtentOK is read by BeforeSwitchPages after this call to title the finish page.
        booExtentOK = True
        ' A vertex out of range aborts before any row is written, and booExtentOK stays False
        ' for the finish page.
        If Not LandInExtent() Then
            MsgBox("Coordonatele introduse pentru aceasta entitate grafica sunt in afara domeniului de definire al Romaniei", MsgBoxStyle.Critical, "Input incorect")
            booExtentOK = False
            Exit Sub
        End If
        land = _cpfile.Land.NewLandRow
        If Not oldLandID = 0 Then
            land.LANDID = oldLandID
            land.ISNEW = isnew
            land.PAPERCADNO = oldcad
            land.PAPERLANDBOOKNO = oldcf
            land.TOPONO = oldtopo
        Else
            land.ISNEW = True
        End If


        ' The area is taken from the polygon and rounded to areadecimals places.
        land.MEASUREDAREA = Math.Round(m_DXFEntities(0).Polygon.Area, areadecimals)

        ' The land belongs to the first FileDescription row, so that row must exist.
        land.FILEID = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEID

        ' The land row is added before its points, which link to it through land.LANDID.
        _cpfile.Land.AddLandRow(land)
        ' Vertex 0 is never written, and a vertex equal to the previous one is skipped. For a
        ' closed ring A, B, C, A the points written are B, C, A, so each corner appears once.
        For i = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            If i > 0 Then
                If CType(m_DXFEntities(0).Polygon.Points(i), PointGDI).X = CType(m_DXFEntities(0).Polygon.Points(i - 1), PointGDI).X And _
        CType(m_DXFEntities(0).Polygon.Points(i), PointGDI).Y = CType(m_DXFEntities(0).Polygon.Points(i - 1), PointGDI).Y Then
                Else
                    point = _cpfile.Points.NewPointsRow
                    ' NO counts the points already stored for this land and adds one: after B and
                    ' C get NO 1 and 2, A gets 3.
                    point.NO = _cpfile.Points.Select("IMMOVABLEID=" & land.LANDID).Length + 1
                    ' Land coordinates are rounded to coorddecimals places; building coordinates
                    ' below are stored as read.
                    point.X = Math.Round(CType(m_DXFEntities(0).Polygon.Points(i), PointGDI).X, coorddecimals)
                    point.Y = Math.Round(CType(m_DXFEntities(0).Polygon.Points(i), PointGDI).Y, coorddecimals)
                    point.IMMOVABLEID = land.LANDID
                    _cpfile.Points.AddPointsRow(point)
                End If
            End If
        Next

        For j = 1 To m_DXFEntities.Count - 1
            buildingRow = _cpfile.Building.NewBuildingRow
            buildingRow.LANDID = land.LANDID
            ' The building number is the polygon name in upper case with every C removed, so "c12"
            ' becomes "12".
            buildingRow.BUILDNO = Replace(UCase(m_DXFEntities(j).Polygon.Name), "C", "")
            _cpfile.Building.AddBuildingRow(buildingRow)
            For i = 0 To m_DXFEntities(j).Polygon.Points.Count - 1
                If i > 0 Then
                    If CType(m_DXFEntities(j).Polygon.Points(i), PointGDI).X = CType(m_DXFEntities(j).Polygon.Points(i - 1), PointGDI).X And _
            CType(m_DXFEntities(j).Polygon.Points(i), PointGDI).Y = CType(m_DXFEntities(j).Polygon.Points(i - 1), PointGDI).Y Then
                    Else
                        pointRowBuild = _cpfile.Points.NewPointsRow
                        ' Building points keep the vertex number from the DXF entity rather than a
                        ' running count.
                        pointRowBuild.NO = CType(m_DXFEntities(j).Polygon.Points(i), PointGDI).No
                        pointRowBuild.X = CType(m_DXFEntities(j).Polygon.Points(i), PointGDI).X
                        pointRowBuild.Y = CType(m_DXFEntities(j).Polygon.Points(i), PointGDI).Y
                        pointRowBuild.BUILDINGID = buildingRow.BUILDINGID
                        _cpfile.Points.AddPointsRow(pointRowBuild)
                    End If
                End If
            Next

        Next


    End Sub


    ''' <summary>
    ''' Every vertex must have X within 100000..1000000 and Y within 200000..1100000, the range
    ''' the message calls Romania's domain.
    ''' </summary>
    Private Function LandInExtent() As Boolean
        ' Only element 0, the land polygon, is checked; building vertices are not tested. A vertex
        ' at X 99999 fails, while one at X 500000, Y 600000 passes.
        For i As Integer = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            Dim p As PointGDI = CType(m_DXFEntities(0).Polygon.Points(i), PointGDI)
            If p.X < 100000 Or p.X > 1000000 Or p.Y < 200000 Or p.Y > 1100000 Then Return False
        Next
        Return True
    End Function

    Private Sub cmdPan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPan.CheckedChanged
        ' In pan mode the zoom buttons, layer combo and list are disabled, so the selection cannot
        ' change while panning.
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

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each opening of the form starts with a new importer and no chosen file.
        data_import = New DXFImport
        DlgFile1.Title = "Selectati Fisierul DXF"
        DlgFile1.Filter = "Fisier DXF | *.DXF"

        txtOpenFile.Text = ""
        ' DialogResult stays None until Finish sets OK or Cancel sets Cancel.
        Me.DialogResult = DialogResult.None

        PopulateDictionaries()
        StepSelect(0)
    End Sub

    ''' <summary>
    ''' Only page index 2, the entity selection page, has work here. The layer combo is refilled
    ''' with each distinct layer name in the order first met, and the list is emptied until a layer
    ''' is chosen.
    ''' </summary>
    Private Sub StepSelect(ByVal pagina As Integer, Optional ByVal withmap As Boolean = True)
        Select Case pagina


            Case 2
                lstEntities.Items.Clear()
                cmbLayers.Items.Clear()
                last_sel = 0
                For j = 0 To data_import.DXFEntities.Count - 1

                    Dim blnAdd As Boolean = True

                    ' Duplicate names are detected by scanning the items already added.
                    For m = 0 To cmbLayers.Items.Count - 1
                        If cmbLayers.Items(m) = data_import.DXFEntities(j).LayerName Then
                            blnAdd = False
                        End If
                    Next

                    If blnAdd Then
                        cmbLayers.Items.Add(data_import.DXFEntities(j).LayerName)
                    End If


                Next
                cmbLayers.Text = "Alegeti stratul ..."
                ' No layer is selected after the refill, so the user must pick one to fill
                ' lstEntities.
                cmbLayers.SelectedIndex = -1
                If withmap Then
                    Load_Map(0)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Imports the chosen file and reports on lblNote whether polylines were found, enabling Next
    ''' only when there are entities.
    ''' </summary>
    Private Sub Load_Data()
        Dim lblFont As Font
        lstEntities.Items.Clear()
        ' No file name means nothing to import, and the list stays empty.
        If Not Len(data_import.DXFFileName) > 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        nr_impentities = 0
        data_import.ImportDXF()
        Me.Cursor = Cursors.Default
        If data_import.DXFEntities.Count = 0 Then

            lblNote.ForeColor = Color.Red

            lblFont = lblNote.Font

            ' A new Font is built from the current family, size and unit with only the style
            ' changed, since the style of an existing Font cannot be set.
            lblNote.Font = New System.Drawing.Font(lblFont.FontFamily, lblFont.Size, _
            System.Drawing.FontStyle.Bold, lblFont.Unit)

            lblNote.Text = "Nota:" & vbCrLf & "Nu s-au gasit entitati de tip polilinie in fisierul selectat !"

            WizardControl.NextEnabled = False

        Else

            lblNote.ForeColor = Color.Black

            lblFont = lblNote.Font

            lblNote.Font = New System.Drawing.Font(lblFont.FontFamily, lblFont.Size, _
            System.Drawing.FontStyle.Regular, lblFont.Unit)

            lblNote.Text = "Nota:" & vbCrLf & "Au fost gasite entitati de tip polilinie in fisierul selectat !"

            WizardControl.NextEnabled = True

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds data_import.DXFEntities, keeping only entities with more than two vertices after
    ''' the closing step. Their vertices are renumbered 0, 1, 2 as text in the No field, and their
    ''' order is kept.
    ''' </summary>
    Private Sub Verify_Coordinates()

        Dim newLayers As New DXFEntities
        For j = 0 To data_import.DXFEntities.Count - 1
            Dim points As New PointsGDI
            points.RemoveAll()
            For i = 0 To data_import.DXFEntities(j).Polygon.Points.Count - 1
                points.Add(data_import.DXFEntities(j).Polygon.Points(i))
            Next

            If points(points.Count - 1).X <> points(0).X Or points(points.Count - 1).Y <> points(0).Y Then
                points.Add(points(points.Count - 1))
                points(points.Count - 1).No = points.Count
            End If

            If points.Count > 2 Then
                data_import.DXFEntities(j).Polygon.Points.RemoveAll()
                For i = 0 To points.Count - 1
                    points(i).No = CStr(i)
                    data_import.DXFEntities(j).Polygon.Points.Add(points(i))
                Next i
                newLayers.Add(data_import.DXFEntities(j))
            End If
        Next j

        ' The collection is emptied and refilled from newLayers, so the indexes of later entities
        ' shift down past any dropped ones.
        data_import.DXFEntities.RemoveAll()
        For j = 0 To newLayers.Count() - 1
            data_import.DXFEntities.Add(newLayers(j))
        Next j
    End Sub

    ''' <summary>
    ''' Draws on Map1 each entity of the selected layer, with the land entity in green at width 2;
    ''' ID keeps the entity's index in data_import.DXFEntities. Only map_index 0 does anything.
    ''' </summary>
    Private Sub Load_Map(ByVal map_index As Integer)
        If map_index = 0 Then
            Dim polygone_mappedc As New PolygonsGDI
            For j = 0 To data_import.DXFEntities.Count - 1
                ' Uses the same layer filter and order as the list fill, which keeps list IndexMap
                ' values aligned with map element positions.
                If data_import.DXFEntities(j).LayerName = cmbLayers.SelectedItem Then

                    Dim poligon_importedc As PolygonGDI = data_import.DXFEntities(j).Polygon
                    poligon_importedc.LineColor = Color.Black
                    poligon_importedc.LineWidth = 1
                    poligon_importedc.HighLightColor = Color.LightGreen
                    poligon_importedc.SelectedEntityColor = Color.Red
                    poligon_importedc.Name = ""
                    poligon_importedc.ID = j
                    poligon_importedc.ShowVertex = False
                    poligon_importedc.PointDiameter = 8
                    poligon_importedc.PointColor = Brushes.Blue

                    If teren_index = j Then
                        poligon_importedc.LineColor = Color.Green
                        poligon_importedc.LineWidth = 2
                    End If
                    For i As Integer = 0 To const_selected.Count - 1
                        Dim parti
                        parti = Split(const_selected(i), "_")
                        If parti(0) = j Then
                            poligon_importedc.LineColor = Color.Blue
                            poligon_importedc.LineWidth = 2
                            Exit Sub
                        End If
                    Next


                    polygone_mappedc.Add(poligon_importedc)
                End If

            Next
            Map1.Elements = polygone_mappedc
        End If

    End Sub


    Private Sub lstEntities_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEntities.SelectedIndexChanged
        ' SelectedIndex is -1 when the list is cleared or nothing is picked.
        If lstEntities.SelectedIndex < 0 Then Exit Sub
        last_sel = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap
        ' All polygons are deselected first, so only the clicked entity is highlighted.
        For i = 0 To Map1.Elements.Count - 1
            CType(Map1.Elements(i), PolygonGDI).Selected = False
        Next
        CType(Map1.Elements(CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap), PolygonGDI).Selected = True
        Map1.Center_Polygon(CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexMap)
        ' A pick enables Next, and BeforeSwitchPages then turns that pick into the land choice.
        WizardControl.NextEnabled = True
    End Sub

    ''' <summary>
    ''' Orders const_selected by the part after the underscore of each "entityIndex_number" entry,
    ''' using adjacent swaps.
    ''' </summary>
    Private Sub sortare_constructii()
        Dim sorted As Boolean = False
        ' sorted is True only after a pass with no swap, which ends the sort.
        While Not sorted
            sorted = True
            For i = 0 To const_selected.Count - 2
                Dim parti, partiUrmator
                parti = Split(const_selected(i), "_")
                partiUrmator = Split(const_selected(i + 1), "_")
                If partiUrmator(1) < parti(1) Then
                    Dim aux
                    aux = const_selected(i)
                    const_selected(i) = const_selected(i + 1)
                    const_selected(i + 1) = aux
                    sorted = False
                End If
            Next
        End While
    End Sub

    Private Sub cmdZoomSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomSelected.Click
        If lstEntities.SelectedIndex < 0 Then Exit Sub
        ' Zooms the map to the selected entity's element, found by its IndexMap.
        Map1.Zoom_Polygon(CType(lstEntities.SelectedItem, ListItems).IndexMap)

    End Sub

    Private Sub cmdZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click
        ' The tool is set, applied once through ButtonSelect, and reset to None, so the map is
        ' left without an active tool.
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomIn
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    Private Sub cmdZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZoomOut.Click
        ' Same pattern as zoom in, using the zoom-out tool.
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomOut
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    Private Sub rdNewImmovable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdNewImmovable.CheckedChanged
        If rdNewImmovable.Checked Then
            ' The immovable list is only usable when overwriting; each radio handler acts only on
            ' the button being checked.
            grpOverwrite.Enabled = False
        End If
    End Sub

    Private Sub rdOverwrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdOverwrite.CheckedChanged
        If rdOverwrite.Checked Then
            grpOverwrite.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills lstImmovables with one row per land: ID holds the LANDID as the value and NUMAR_TIP
    ''' holds the caption, numbered by row position from 1 rather than by LANDID.
    ''' </summary>
    Private Sub PopulateImmovables()
        Dim tbl As New DataTable

        Dim idcol As New DataColumn("ID")
        Dim cuNouVechi As Integer

        Dim nrtipCol As New DataColumn("NUMAR_TIP")

        tbl.Columns.Add(idcol)
        tbl.Columns.Add(nrtipCol)


        ' Technical approval and judicial expertise files get plain "Receptie tehnica n" captions;
        ' other operation types show whether each land is new or old.
        If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" OrElse _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
            cuNouVechi = 0
        Else
            cuNouVechi = 1
        End If

        ' cuNouVechi is used as a Boolean: 1 gives the new/old captions.
        If cuNouVechi Then
            Dim i As Integer
            Dim row As DataRow
            For i = 0 To _cpfile.Land.Count - 1
                row = tbl.NewRow
                row.Item("ID") = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                ' For example, the third land row with ISNEW False reads "Imobil 3 - vechi".
                If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                    row.Item("NUMAR_TIP") = "Imobil " & CStr(i + 1) & " - nou"
                Else
                    row.Item("NUMAR_TIP") = "Imobil " & CStr(i + 1) & " - vechi"
                End If
                tbl.Rows.Add(row)
            Next
        Else
            Dim i As Integer
            Dim row As DataRow
            For i = 0 To _cpfile.Land.Count - 1
                row = tbl.NewRow
                row.Item("ID") = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                row.Item("NUMAR_TIP") = "Receptie tehnica " & CStr(i + 1)
                tbl.Rows.Add(row)
            Next
        End If

        ' The members are set before DataSource, so the binding uses ID and NUMAR_TIP when the
        ' table is attached.
        lstImmovables.ValueMember = "ID"
        lstImmovables.DisplayMember = "NUMAR_TIP"
        lstImmovables.DataSource = tbl

    End Sub


    Private Sub PopulateDictionaries()

    End Sub

    Private Sub pgInFo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pgInFo.Click

    End Sub
End Class
