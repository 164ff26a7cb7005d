''' <summary>
''' A wizard form that loads the polyline entities of a DXF file and writes one chosen polyline's
''' vertices as Points rows into _cpfile. The rows belong to the land (island True) or the building
''' whose id the caller sets; the caller reads DialogResult afterwards. Control runs in this order:
''' opening a file calls Load_Data, which enables Next. StepSelect fills the layer combo on page 2.
''' Choosing a layer lists its entities and draws them on Map1. Selecting a row highlights it and
''' enables Next. Leaving page 2 asks for confirmation and stores the entity, and moving from
''' pgSelectLandEntity to pgFinish runs ImportDXFToCPXML. List rows point into
''' data_import.DXFEntities through IndexCollection and into Map1.Elements through IndexMap, so
''' those two indices must stay in step with how Load_Map builds the map.
''' </summary>
Public Class frmImportDXFPolyline

    Dim data_selected As New DXFEntities
    ''' <summary>
    ''' Index in data_import.DXFEntities of the polyline confirmed on page 2; -1 means none
    ''' confirmed yet. Opening a file resets it, and it decides which row is labelled TEREN and
    ''' which polygon is drawn green.
    ''' </summary>
    Dim polilinie_index As Integer = -1
    ''' <summary>
    ''' Each entry is a string "&lt;entity index&gt;_&lt;number&gt;" that is split on "_"; the first
    ''' part is an index into data_import.DXFEntities and the second is shown after "C" and used as
    ''' the sort key.
    ''' </summary>
    Dim const_selected As New ArrayList
    Dim open_file As String

    ''' <summary>
    ''' True writes the points under IMMOVABLEID and updates the Land row's area; False writes them
    ''' under BUILDINGID and updates the Building row.
    ''' </summary>
    Public island As Boolean
    Public id As Integer        'id-ul cldirii/insulei ce urmeaza a fi importat
    ''' <summary>
    ''' Replaced on Form_Load and on every file open; its DXFEntities is the source that the layer
    ''' combo, the list, the map and the import all read.
    ''' </summary>
    Public data_import As New DXFImport
    ''' <summary>
    ''' Holds only the confirmed entity, at position 0, which is the only one ImportDXFToCPXML
    ''' reads.
    ''' </summary>
    Public m_DXFEntities As DXFEntities

    Private nr_impentities As Integer
    Private _filename As String

    Private nr_const As Integer
    ''' <summary>
    ''' Map element index of the last selected list row, set back to 0 whenever the list is rebuilt.
    ''' </summary>
    Private last_sel As Integer

    'variabile necesare pentru afisarea picturala
    Private scara As Double
    Private minx As Double
    Private miny As Double
    Private centerx As Double
    Private centery As Double
    Private mapfunct As Integer
    Private ms_x, ms_y

    ''' <summary>
    ''' Rebuilds the list for the chosen layer in three passes: the confirmed polyline as TEREN,
    ''' then the construction entries, then every other entity of the layer that is not yet listed.
    ''' The map is then redrawn and Next stays off until a row is picked.
    ''' </summary>
    Private Sub cmbLayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLayers.SelectedIndexChanged

        Dim blnAdd As Boolean
        Dim parti As Object
        Dim i, j As Integer
        Dim liConstructii As ListItems
        Dim liTeren As ListItems
        Dim k As Integer

        lstEntities.Items.Clear()

        ToolStrip1.Enabled = True

        'adaugare entitate pentru teren
        If polilinie_index >= 0 Then
            If data_import.DXFEntities.Item(polilinie_index).LayerName = cmbLayers.Items.Item(cmbLayers.SelectedIndex) Then
                ' Add Item to List Box
                liTeren = New ListItems
                liTeren.Value = "TEREN"
                liTeren.IndexCollection = polilinie_index
                liTeren.IndexMap = 0
                ' IndexMap for TEREN is the number of same-layer entities before it, which is its
                ' position in Map1.Elements; with entities 0, 2 and 5 on the layer and
                ' polilinie_index 5, IndexMap is 2.
                For j = 0 To polilinie_index - 1
                    If data_import.DXFEntities.Item(j).LayerName = cmbLayers.SelectedItem Then
                        liTeren.IndexMap = liTeren.IndexMap + 1
                    End If
                Next
                lstEntities.Items.Add(liTeren)
            End If
        End If

        'adaug entitatile de tip constructie
        For i = 0 To const_selected.Count - 1
            ' Each entry must contain "_" so that parti(1) exists.
            parti = Split(const_selected.Item(i), "_")
            liConstructii = New ListItems

            liConstructii.Value = "C" & parti(1)
            liConstructii.IndexCollection = parti(0)

            ' Add Item to List Box
            lstEntities.Items.Add(liConstructii)
        Next

        'adaugare polilinii
        For i = 0 To data_import.DXFEntities.Count - 1
            If data_import.DXFEntities.Item(i).LayerName = cmbLayers.SelectedItem Then
                blnAdd = True
                ' Skips entities already listed as TEREN or as a construction, matched by
                ' collection index.
                For j = 0 To lstEntities.Items.Count - 1
                    If CType(lstEntities.Items.Item(j), ListItems).IndexCollection = i Then
                        blnAdd = False
                        Exit For
                    End If
                Next
                If blnAdd = True Then
                    Dim li As New ListItems

                    li.Value = "Polilinia " & i
                    li.IndexMap = k
                    li.IndexCollection = i

                    ' Add Item to List Box
                    lstEntities.Items.Add(li)
                End If
                ' k counts every entity of the layer, listed or skipped, so IndexMap keeps
                ' matching the order in which Load_Map adds polygons.
                k = k + 1
            End If

            ' Lets the form repaint and handle input while large files are scanned.
            Application.DoEvents()
        Next
        last_sel = 0
        Load_Map()
        WizardControl.NextEnabled = False
    End Sub

    ''' <summary>
    ''' Selections from an earlier file are cleared only after Load_Data, because their indices
    ''' refer to the previous entity collection.
    ''' </summary>
    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click

        If Not data_import Is Nothing Then
            data_import = New DXFImport
        End If

        DlgFile1.ShowDialog(Me)

        If DlgFile1.FileName <> "" Then
            data_import.DXFFileName = DlgFile1.FileName
        End If

        txtOpenFile.Text = data_import.DXFFileName

        'while the entities are loaded set properly
        Load_Data()

        nr_const = 1
        const_selected = New ArrayList

        polilinie_index = -1
    End Sub

    ''' <summary>
    ''' Landing on either page leaves Next off until Load_Data or a list selection turns it on.
    ''' </summary>
    Private Sub WizardControl_AfterSwitchPages(ByVal sender As System.Object, ByVal e As CustomControls.Wizard.AfterSwitchPagesEventArgs) Handles WizardControl.AfterSwitchPages
        If e.NewIndex = WizardControl.Pages.IndexOf(pgSelectLandEntity) Or e.NewIndex = WizardControl.Pages.IndexOf(pgBrowse) Then
            WizardControl.NextEnabled = False
        End If
    End Sub

    ''' <summary>
    ''' Setting e.Cancel False lets the wizard close with DialogResult Cancel.
    ''' </summary>
    Private Sub WizardControl_Cancel(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WizardControl.Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        e.Cancel = False
    End Sub

    Private Sub WizardControl_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardControl.Finish
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Checks run only on forward moves. Leaving page 2 with a row selected asks for confirmation:
    ''' Yes stores the row's collection index and a one-entity m_DXFEntities, and No cancels the
    ''' switch. With no row selected, nothing is stored and the move goes ahead.
    ''' </summary>
    Private Sub WizardControl_BeforeSwitchPages(ByVal sender As Object, ByVal e As CustomControls.Wizard.BeforeSwitchPagesEventArgs) Handles WizardControl.BeforeSwitchPages

        Dim iResult As Integer

        If e.NewIndex > e.OldIndex Then
            Select Case e.OldIndex
                Case 0
                    WizardControl.NextEnabled = False

                Case 1
                    WizardControl.NextEnabled = False
                Case 2
                    If lstEntities.SelectedIndex >= 0 Then
                        iResult = MsgBox("Importati aceasta polilinie?", MsgBoxStyle.YesNo, "Info")
                        If iResult = MsgBoxResult.Yes Then
                            polilinie_index = CType(lstEntities.Items(lstEntities.SelectedIndex), ListItems).IndexCollection
                            m_DXFEntities = New DXFEntities
                            m_DXFEntities.Add(data_import.DXFEntities(polilinie_index))
                        Else
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
            End Select
            StepSelect(e.NewIndex, True)
        Else
            StepSelect(e.NewIndex, True)
        End If

        ' The import runs only on this specific transition, and booExtentOK, set inside
        ' ImportDXFToCPXML, chooses the finish page title.
        If e.NewIndex = WizardControl.Pages.IndexOf(pgFinish) And e.OldIndex = WizardControl.Pages.IndexOf(pgSelectLandEntity) Then
            ImportDXFToCPXML(island, id)

            If booExtentOK = False Then
                pgFinish.Title = "Polilinia nu a fost importata !"
            Else
                pgFinish.Title = "Polilinie importata cu succes !"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Checks every vertex against the coordinate window, removes the existing points of the id,
    ''' then adds one row per vertex. Vertex 0 and any vertex equal to its predecessor are skipped.
    ''' For A, B, B, C, A it adds B as NO 1, skips the repeated B, then adds C as NO 2 and A as NO
    ''' 3. For a closed polyline whose last vertex repeats the first, skipping index 0 keeps one
    ''' copy of that corner.
    ''' </summary>
    Private Sub ImportDXFToCPXML(ByVal island As Boolean, ByVal id As Integer)

        Dim drPoints() As System.Data.DataRow
        Dim drPointsRow As CPXML.PointsRow

        Dim drNewPoint As CPXML.PointsRow
        Dim i As Integer

        Dim drPointsBuilding() As System.Data.DataRow
        Dim drPointsRowBuilding As CPXML.PointsRow


        ' Starts as True so that only a failed vertex check turns it False.
        booExtentOK = True

        For i = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            ' A single vertex outside X 100000 to 1000000 or Y 200000 to 1100000 rejects the whole
            ' polyline and leaves booExtentOK False, which the finish page reports. The points of
            ' this id are removed only after this check, so a rejected polyline keeps them.
            If ((m_DXFEntities(0).Polygon.Points(i).X < 100000 Or m_DXFEntities(0).Polygon.Points(i).X > 1000000) Or (m_DXFEntities(0).Polygon.Points(i).Y < 200000 Or m_DXFEntities(0).Polygon.Points(i).Y > 1100000)) Then
                MsgBox("Coordonatele introduse pentru aceasta entitate grafica sunt in afara domeniului de definire al Romaniei", MsgBoxStyle.Critical, "Input incorect")
                booExtentOK = False
                Exit Sub
            End If
        Next

        If island = True Then
            'sterg toate punctele pentru teren - important pentru backspace in cpobj
            drPoints = _cpfile.Points.Select("IMMOVABLEID=" & id)
            For Each drPointsRow In drPoints
                _cpfile.Points.RemovePointsRow(drPointsRow)
            Next
        Else
            drPointsBuilding = _cpfile.Points.Select("BUILDINGID=" & id)
            For Each drPointsRowBuilding In drPointsBuilding
                _cpfile.Points.RemovePointsRow(drPointsRowBuilding)
            Next
        End If

        For i = 0 To m_DXFEntities(0).Polygon.Points.Count - 1
            If i > 0 Then
                If m_DXFEntities(0).Polygon.Points(i).X = m_DXFEntities(0).Polygon.Points(i - 1).X And m_DXFEntities(0).Polygon.Points(i).Y = m_DXFEntities(0).Polygon.Points(i - 1).Y Then
                Else
                    drNewPoint = _cpfile.Points.NewPointsRow
                    If island = True Then
                        ' NO is the count of rows already stored for this id plus one, which
                        ' numbers the new points 1, 2, 3 in insertion order because the old rows
                        ' were removed above.
                        drNewPoint.NO = _cpfile.Points.Select("IMMOVABLEID=" & id).Length + 1
                    Else
                        drNewPoint.NO = _cpfile.Points.Select("BUILDINGID=" & id).Length + 1
                    End If
                    ' Coordinates are rounded to coorddecimals places before storing, so the saved
                    ' points can differ slightly from the DXF values.
                    drNewPoint.X = Math.Round(m_DXFEntities(0).Polygon.Points(i).X, coorddecimals)
                    drNewPoint.Y = Math.Round(m_DXFEntities(0).Polygon.Points(i).Y, coorddecimals)

                    If island = True Then
                        drNewPoint.IMMOVABLEID = id
                        ' The area is rewritten with the same rounded polygon area on every added
                        ' vertex; FindByLANDID must find a row for this id.
                        _cpfile.Land.FindByLANDID(id).MEASUREDAREA = Math.Round(m_DXFEntities(0).Polygon.Area, areadecimals)
                    Else
                        drNewPoint.BUILDINGID = id
                        _cpfile.Building.FindByBUILDINGID(id).MEASUREDAREA = Math.Round(m_DXFEntities(0).Polygon.Area, areadecimals)
                    End If
                    _cpfile.Points.AddPointsRow(drNewPoint)
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' While panning, zoom, layer and list controls are disabled so the map mode cannot change
    ''' under the pan tool.
    ''' </summary>
    Private Sub cmdPan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPan.CheckedChanged
        cmdZoomIn.Enabled = Not cmdPan.Checked
        cmdZoomSelected.Enabled = Not cmdPan.Checked
        cmdZoomOut.Enabled = Not cmdPan.Checked
        cmbLayers.Enabled = Not cmdPan.Checked
        lstEntities.Enabled = Not cmdPan.Checked

        If cmdPan.Checked = True Then
            Map1.ButtonIndex = MapControl.ButtonsType.Pan
        Else
            Map1.ButtonIndex = MapControl.ButtonsType.None
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult to None keeps the dialog open until Finish or Cancel sets a result;
    ''' StepSelect(0) has no case to run.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        data_import = New DXFImport

        DlgFile1.Title = "Selectati Fisierul DXF"
        DlgFile1.Filter = "Fisier DXF | *.DXF"

        txtOpenFile.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.None

        StepSelect(0)
    End Sub

    ''' <summary>
    ''' Only page 2 has work: it clears the list and the combo and adds each distinct layer name
    ''' once, in first-seen order. Leaving no layer selected forces the user to pick one before any
    ''' entity is listed.
    ''' </summary>
    Private Sub StepSelect(ByVal pagina As Integer, Optional ByVal withmap As Boolean = True)
        Dim i, j As Integer
        Dim blnadd As Boolean
        Select Case pagina
            Case 2

                lstEntities.Items.Clear()
                cmbLayers.Items.Clear()
                last_sel = 0

                For i = 0 To data_import.DXFEntities.Count - 1
                    blnadd = True
                    For j = 0 To cmbLayers.Items.Count - 1
                        If cmbLayers.Items.Item(j) = data_import.DXFEntities.Item(i).LayerName Then
                            blnadd = False
                        End If
                    Next
                    If blnadd = True Then
                        cmbLayers.Items.Add(data_import.DXFEntities.Item(i).LayerName)
                    End If
                Next
                cmbLayers.Text = "Alegeti stratul ..."
                cmbLayers.SelectedIndex = -1
                If withmap = True Then Load_Map()

        End Select

    End Sub

    ''' <summary>
    ''' Runs only when a file name is set. Zero imported entities shows a red bold note and keeps
    ''' Next off; otherwise the note is reset to black regular and Next is enabled. The font is
    ''' replaced because a Font's style cannot be changed in place.
    ''' </summary>
    Private Sub Load_Data()

        lstEntities.Items.Clear()

        If Len(data_import.DXFFileName) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            nr_impentities = 0
            data_import.ImportDXF()

            Me.Cursor = Cursors.Default

            If data_import.DXFEntities.Count = 0 Then
                lblNote.ForeColor = Color.Red
                With lblNote.Font
                    lblNote.Font = New Font(.FontFamily, .Size, FontStyle.Bold, .Unit)
                End With

                lblNote.Text = "Nota:" & vbCrLf & "Nu s-au gasit entitati de tip polilinie in fisierul selectat !"
                WizardControl.NextEnabled = False
                Exit Sub
            End If

            lblNote.ForeColor = Color.Black
            With lblNote.Font
                lblNote.Font = New Font(.FontFamily, .Size, FontStyle.Regular, .Unit)
            End With

            lblNote.Text = "Nota:" & vbCrLf & "Au fost gasite entitati de tip polilinie in fisierul selectat !"
            WizardControl.NextEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies each entity's points into a new list and keeps only entities that end up with more
    ''' than two points. The kept entities are renumbered from 0, and the entity collection is
    ''' rebuilt from the kept ones.
    ''' </summary>
    Private Sub Verify_Coordinates()

        Dim i, j As Integer
        Dim m_DXFEntities As New DXFEntities
        Dim points As PointsGDI

        For i = 0 To data_import.DXFEntities.Count - 1
            points = New PointsGDI
            points.RemoveAll()
            For j = 0 To data_import.DXFEntities.Item(i).Polygon.Points.Count - 1
                points.Add(data_import.DXFEntities(i).Polygon.Points(j))
            Next
            If points(points.Count - 1).X <> points(0).X Or points(points.Count - 1).Y <> points(0).Y Then
                points.Add(points(points.Count - 1))
                points(points.Count - 1).No = points.Count
            End If

            ' Entities with two points or fewer are left out of the rebuilt collection.
            If points.Count > 2 Then
                data_import.DXFEntities(i).Polygon.Points.RemoveAll()
                For j = 0 To points.Count - 1
                    points.Item(j).No = CStr(j)
                    data_import.DXFEntities(i).Polygon.Points.Add(points(j))
                Next j
                m_DXFEntities.Add(data_import.DXFEntities(i))
            End If
        Next

        ' Rebuilding the collection shifts indices, so entity indices stored earlier in
        ' polilinie_index or const_selected no longer match after this runs.
        data_import.DXFEntities.RemoveAll()

        For j = 0 To m_DXFEntities.Count - 1
            data_import.DXFEntities.Add(m_DXFEntities(j))
        Next
    End Sub

    ''' <summary>
    ''' Finds the bounding box of all vertices and picks the smaller of width/extentX and
    ''' height/extentY, so the drawing fits both ways. It then centres the leftover space. With a
    ''' 400×300 map and a 1000×500 extent the ratios are 0.4 and 0.6, so scara is 0.4, centerx is
    ''' (400−400)/2 = 0 and centery is (300−200)/2 = 50.
    ''' </summary>
    Private Sub Calculate_Scale(ByRef scara As Double, ByRef minx As Double, ByRef miny As Double, ByRef centerx As Double, ByRef centery As Double)

        Dim maxx As Double
        Dim maxy As Double
        Dim i As Integer
        Dim j As Integer

        With data_import.DXFEntities
            For i = 1 To .Count
                For j = 1 To .Item(i).Polygon.Points.Count
                    If i = 1 And j = 1 Then
                        minx = .Item(i).Polygon.Points(j).X
                        maxx = .Item(i).Polygon.Points(j).X
                        miny = .Item(i).Polygon.Points(j).Y
                        maxy = .Item(i).Polygon.Points(j).Y
                    Else
                        If .Item(i).Polygon.Points(j).X < minx Then
                            minx = .Item(i).Polygon.Points(j).X
                        ' After initialisation minx never exceeds maxx, so a value below minx
                        ' cannot also be above maxx, and one test per axis is enough.
                        ElseIf .Item(i).Polygon.Points(j).X > maxx Then
                            maxx = .Item(i).Polygon.Points(j).X
                        End If
                        If .Item(i).Polygon.Points(j).Y < miny Then
                            miny = .Item(i).Polygon.Points(j).Y
                        ElseIf .Item(i).Polygon.Points(j).Y > maxy Then
                            maxy = .Item(i).Polygon.Points(j).Y
                        End If
                    End If
                Next
            Next
        End With

        If Map1.Width / (maxx - minx) < Map1.Height / (maxy - miny) Then
            scara = Map1.Width / (maxx - minx)
        Else
            scara = Map1.Height / (maxy - miny)
        End If
        centerx = (Map1.Width - (maxx - minx) * scara) / 2
        centery = (Map1.Height - (maxy - miny) * scara) / 2

    End Sub

    ''' <summary>
    ''' Only map_index 0 draws. Polygons of the selected layer are added in collection order, which
    ''' is the order that IndexMap in the list relies on. Each polygon gets its collection index as
    ''' ID, and the confirmed polyline is drawn green with width 2.
    ''' </summary>
    Private Sub Load_Map(Optional ByVal map_index As Integer = 0)

        Dim i, j As Integer
        Dim parti As Object
        Dim polygons As PolygonsGDI
        Dim polygon As PolygonGDI

        If map_index = 0 Then
            polygons = New PolygonsGDI

            For i = 0 To data_import.DXFEntities.Count - 1
                If data_import.DXFEntities.Item(i).LayerName = cmbLayers.SelectedItem Then
                    polygon = data_import.DXFEntities.Item(i).Polygon
                    polygon.LineColor = Color.Black
                    polygon.LineWidth = 1
                    polygon.HighLightColor = Color.LightGreen
                    polygon.SelectedEntityColor = Color.Red
                    polygon.Name = ""
                    polygon.ID = i
                    polygon.ShowVertex = False
                    polygon.PointDiameter = 8
                    polygon.PointColor = Brushes.Blue

                    If polilinie_index = i Then
                        polygon.LineColor = Color.Green
                        polygon.LineWidth = 2
                    End If

                    For j = 0 To const_selected.Count - 1
                        parti = Split(const_selected.Item(j), "_")
                        If parti(0) = i Then
                            polygon.LineColor = Color.Blue
                            polygon.LineWidth = 2
                            Exit Sub
                        End If
                    Next
                    polygons.Add(polygon)


                End If
            Next

            Map1.Elements = polygons
        End If

    End Sub

    ''' <summary>
    ''' IndexMap indexes Map1.Elements directly: every polygon is deselected, then the chosen one is
    ''' selected and centred, and Next is enabled.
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
    ''' Bubble sort of const_selected by the part after "_", repeating passes until one makes no
    ''' swap; the parts are compared as text, so "10" sorts before "9".
    ''' </summary>
    Private Sub sortare_constructii()

        Dim i As Integer
        Dim aux, parti, partiUrmator As Object

        Dim ordonat As Boolean

        ordonat = False
        Do While ordonat = False
            ordonat = True
            For i = 0 To const_selected.Count - 2
                parti = Split(const_selected.Item(i), "_")
                partiUrmator = Split(const_selected.Item(i + 1), "_")
                If partiUrmator(1) < parti(1) Then
                    aux = const_selected.Item(i)
                    const_selected.Item(i) = const_selected.Item(i + 1)
                    const_selected.Item(i + 1) = aux
                    ordonat = False
                End If
            Next
        Loop

    End Sub

    ''' <summary>
    ''' Zooms to the selected row's polygon using its map index.
    ''' </summary>
    Private Sub cmdZoomSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZoomSelected.Click

        If lstEntities.SelectedIndex < 0 Then Exit Sub

        Map1.Zoom_Polygon(CType(lstEntities.SelectedItem, ListItems).IndexMap)

    End Sub

    ''' <summary>
    ''' Sets the zoom-in mode only for the ButtonSelect call, then returns the map to no tool.
    ''' </summary>
    Private Sub cmdZoomIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZoomIn.Click
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomIn
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub

    ''' <summary>
    ''' Same pattern as zoom in: the zoom-out mode is active only while ButtonSelect runs.
    ''' </summary>
    Private Sub cmdZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdZoomOut.Click
        Map1.ButtonIndex = MapControl.ButtonsType.ZoomOut
        Map1.ButtonSelect(0)
        Map1.ButtonIndex = MapControl.ButtonsType.None
    End Sub
End Class
