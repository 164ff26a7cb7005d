Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Each test builds its own CPXML in memory as the shared _cpfile and drives MapControl, the
''' frmMain drawing code or the geometry helpers directly. No main window is shown, and each test
''' replaces the file before it draws.
''' </summary>
Public Class MapTopologyTests

    ''' <summary>
    ''' Opens the protected mouse handlers to the tests and keeps the last value of each event the
    ''' map raises, so assertions read what the map would report to its host.
    ''' </summary>
    Private Class TestMap
        Inherits MapControl
        ''' <summary>
        ''' Each holds the last text received and stays Nothing until the matching event fires.
        ''' </summary>
        Public Coordinates, ScaleText, FocusedName As String
        Sub Press(ByVal x As Integer, ByVal y As Integer)
            ' A left press with one click; followed by MoveTo, it makes the drag that pan and
            ' ruler need.
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        End Sub
        Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
            ' The left button stays down in the move, so a move after Press counts as dragging.
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, x, y, 0))
        End Sub
        Sub Wheel(ByVal delta As Integer)
            ' A wheel event at (0, 0); a delta of 120 is one notch.
            OnMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 0, 0, delta))
        End Sub
        Private Sub OnCoordinates(ByVal value As String) Handles MyBase.ShowCoordinates
            Coordinates = value
        End Sub
        Private Sub OnScale(ByVal value As String) Handles MyBase.ShowScale
            ScaleText = value
        End Sub
        Private Sub OnFocused(ByVal name As String) Handles MyBase.ElementFocused
            FocusedName = name
        End Sub
    End Class

    ''' <summary>
    ''' The ring is open, with the first corner not repeated: Square(10, 10, 10) gives 10,10, 20,10,
    ''' 20,20, 10,20.
    ''' </summary>
    Private Shared Function Square(ByVal x As Double, ByVal y As Double, ByVal side As Double) As Double()
        Return New Double() {x, y, x + side, y, x + side, y + side, x, y + side}
    End Function

    ''' <summary>Opens as _cpfile one new land with its buildings C1, C2...; rings are x, y pairs.</summary>
    Private Shared Sub OpenFile(ByVal land As Double(), ByVal ParamArray buildings As Double()())
        ' Replaces any earlier test's file, because the frmMain code under test reads the shared
        ' _cpfile.
        _cpfile = New CPXML
        Dim fd As CPXML.FileDescriptionRow = _cpfile.FileDescription.NewFileDescriptionRow
        fd.FILENAME = "test"
        fd.OPERATIONTYPE = "FIRST_REGISTRATION_UI"
        _cpfile.FileDescription.Rows.Add(fd)
        Dim l As CPXML.LandRow = _cpfile.Land.NewLandRow
        ' LANDID is read only after the row is in the table, and then given to its points and
        ' buildings.
        _cpfile.Land.Rows.Add(l)
        AddPoints("IMMOVABLEID", l.LANDID, land)
        For i As Integer = 0 To buildings.Length - 1
            Dim b As CPXML.BuildingRow = _cpfile.Building.NewBuildingRow
            b.LANDID = l.LANDID
            ' Buildings are numbered from 1 in argument order, which yields the names C1, C2...
            ' that the tests assert.
            b.BUILDNO = i + 1
            _cpfile.Building.Rows.Add(b)
            AddPoints("BUILDINGID", b.BUILDINGID, buildings(i))
        Next
    End Sub

    ''' <summary>
    ''' column chooses the owner of the points, IMMOVABLEID for a land or BUILDINGID for a building,
    ''' and is set by name through the row indexer.
    ''' </summary>
    Private Shared Sub AddPoints(ByVal column As String, ByVal id As Integer, ByVal xy As Double())
        For k As Integer = 0 To xy.Length - 1 Step 2
            Dim p As CPXML.PointsRow = _cpfile.Points.NewPointsRow
            p(column) = id
            ' Points are numbered from 1 as strings: k = 0 gives "1", k = 2 gives "2".
            p.NO = CStr(k \ 2 + 1)
            p.X = xy(k)
            p.Y = xy(k + 1)
            _cpfile.Points.Rows.Add(p)
        Next
    End Sub

    ''' <summary>
    ''' frmMain.RepopulateGraphic on a frmMain holding only the controls it touches (the form's
    ''' designer resources are not in the build yet).
    ''' </summary>
    Private Shared Function Repopulate(ByRef errors As ErrorsGDI) As PolygonsGDI
        ' GetUninitializedObject skips the constructor, so the form has none of its designer
        ' controls; only the four set below exist.
        Dim f As frmMain = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(frmMain)), frmMain)
        ' Keeps the finalizer from running on an object whose constructor never ran.
        GC.SuppressFinalize(f)
        f.VIEWMAP = New MapControl
        f.tlbCleanFilter = New ToolStripButton
        f.tlbCleanSelection = New ToolStripButton
        f.tlbchkTopology = New ToolStripButton
        Dim args() As Object = {Nothing}
        ' RepopulateGraphic is not public, so it is invoked by reflection; its errors come back
        ' through args(0) as a ByRef argument.
        Dim polys As PolygonsGDI = GetType(frmMain).GetMethod("RepopulateGraphic", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
        errors = args(0)
        Return polys
    End Function

    Private Shared Function NewMap() As TestMap
        Dim errors As ErrorsGDI = Nothing
        Dim map As New TestMap
        ' The fixed 500 x 400 size is what the scale texts and centre pixels in the navigation
        ' tests rely on.
        map.Size = New Size(500, 400)
        map.Elements = Repopulate(errors)
        map.Errors = errors
        Return map
    End Function

    Private Shared Function Snapshot(ByVal map As MapControl) As Bitmap
        ' DrawToBitmap renders the control off-screen, so the map never has to be shown.
        Dim bmp As New Bitmap(map.Width, map.Height)
        map.DrawToBitmap(bmp, New Rectangle(0, 0, map.Width, map.Height))
        Return bmp
    End Function

    ''' <summary>Pixels not of the map's background colour.</summary>
    Private Shared Function Ink(ByVal map As MapControl) As Integer
        ' Only counts are compared, so a toggle is judged by whether it adds pixels, not by where
        ' they land.
        Dim bmp As Bitmap = Snapshot(map)
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If bmp.GetPixel(x, y).ToArgb <> map.BackColor.ToArgb Then Ink += 1
            Next
        Next
    End Function

    <Fact>
    Public Sub Map_ShowsLandAndBuilding_WithPointNumbersAndNamesAsToggled()
        ' A 100 x 100 land at the origin holding a 10 x 10 building at (10, 10).
        OpenFile(Square(0, 0, 100), Square(10, 10, 10))
        Dim map As TestMap = NewMap()
        ' Elements follow the file: the land's outline first, then its building.
        Assert.Equal("I1- Teren", CType(map.Elements(0), PolygonGDI).Name)
        Assert.Equal("I1- C1", CType(map.Elements(1), PolygonGDI).Name)
        map.ShowPointNo = False
        map.ShowEntityName = False
        ' With point numbers and names off, the drawing gives the baseline ink.
        Dim bare As Integer = Ink(map)
        map.ShowPointNo = True
        Dim numbered As Integer = Ink(map)
        map.ShowEntityName = True
        ' The bare drawing has some ink and strictly less than with point numbers; names must then
        ' add more.
        Assert.InRange(bare, 1, numbered - 1)
        Assert.True(Ink(map) > numbered)
    End Sub

    <Fact>
    Public Sub Navigation_FocusPanZoomMeasure_ShowCoordinatesAndScale()
        OpenFile(Square(0, 0, 100))
        Dim map As TestMap = NewMap()
        ' The extent fits at 3.1 pixels a metre, panned by (95, 45): the centre pixel is (50, 50).
        map.ButtonIndex = MapControl.ButtonsType.Selection
        ' In Selection mode, hovering over the centre pixel focuses the land and reports its world
        ' coordinates.
        map.MoveTo(250, 200)
        Assert.Equal("I1- Teren", map.FocusedName)
        Assert.Equal("X: " & Format(50, "0.00") & "  Y: " & Format(50, "0.00"), map.Coordinates)
        Assert.Equal("1:1226", map.ScaleText)
        ' ButtonSelect applies ButtonIndex. Dragging by (50, -20) in Pan mode moves the picture
        ' with the cursor, so the point under it stays (50, 50).
        map.ButtonIndex = MapControl.ButtonsType.Pan
        map.ButtonSelect()
        map.Press(250, 200)
        map.MoveTo(300, 180)
        Assert.Equal("X: " & Format(50, "0.00") & "  Y: " & Format(50, "0.00"), map.Coordinates)
        ' One notch zooms in: 1226 / 817 is about 1.5. A move is needed to refresh the scale text.
        map.Wheel(120)
        map.MoveTo(300, 180)
        Assert.Equal("1:817", map.ScaleText)
        ' One ZoomOut step undoes the notch and returns to 1:1226.
        map.ButtonIndex = MapControl.ButtonsType.ZoomOut
        map.ButtonSelect()
        map.MoveTo(300, 180)
        Assert.Equal("1:1226", map.ScaleText)
        ' ZoomExtent resets the pan as well, so the centre pixel again shows (50, 50).
        map.ButtonIndex = MapControl.ButtonsType.ZoomExtent
        map.ButtonSelect()
        map.MoveTo(250, 200)
        Assert.Equal("X: " & Format(50, "0.00") & "  Y: " & Format(50, "0.00"), map.Coordinates)
        ' A ruler drag from (100, 300) to (200, 300) draws a horizontal line; (110, 300) lies on
        ' it.
        map.ButtonIndex = MapControl.ButtonsType.Ruler
        map.ButtonSelect()
        map.Press(100, 300)
        map.MoveTo(200, 300)
        Assert.Equal(Color.LightSeaGreen.ToArgb, Snapshot(map).GetPixel(110, 300).ToArgb)
    End Sub

    <Fact>
    Public Sub FilterSelectZoom_OnePolygon_AndClear()
        OpenFile(Square(0, 0, 100), Square(10, 10, 10))
        Dim map As TestMap = NewMap()
        Dim building As PolygonGDI = CType(map.Elements(1), PolygonGDI)
        ' Index 1 is the building, after the land at index 0.
        map.Filter_Polygon(1)
        Assert.True(map.Filtered And building.SingleVisible)
        map.CleanFilter()
        ' Or does not short-circuit, so both flags are read and each must have been cleared.
        Assert.False(map.Filtered Or building.SingleVisible)
        map.Select_Polygon(1)
        Assert.True(building.Selected)
        map.CleanSelection()
        Assert.False(building.Selected)
        ' The building spans 10..20, so after zooming to it the centre pixel shows its centre (15,
        ' 15).
        map.Zoom_Polygon(1)
        map.MoveTo(250, 200)
        Assert.Equal("X: " & Format(15, "0.00") & "  Y: " & Format(15, "0.00"), map.Coordinates)
    End Sub

    <Fact>
    Public Sub Topology_EachErrorKind_DrawnOnTheMap_AndNoneForACleanFile()
        Dim errors As ErrorsGDI = Nothing
        OpenFile(Square(0, 0, 100), Square(10, 10, 10))
        ' A building wholly inside its land yields no error.
        Repopulate(errors)
        Assert.Equal(0, errors.Count)
        ' A second land with no points yet: its C1 is drawn and held against no other land's outline.
        Dim second As CPXML.LandRow = _cpfile.Land.AddLandRow("", "", "", Nothing, 0, 0, True, _cpfile.FileDescription(0), 0)
        AddPoints("BUILDINGID", _cpfile.Building.AddBuildingRow(second, Nothing, 1, 0, 0, "CL", 1, 0, 0, "", True, 0, "", 0).BUILDINGID, Square(200, 0, 10))
        ' The land with no points adds no element, so its C1 follows the first land's two elements
        ' at index 2.
        Assert.Equal("I2- C1", CType(Repopulate(errors)(2), PolygonGDI).Name)
        ' The second land's C1 at x 200..210 lies outside land 1, yet no error is raised.
        Assert.Equal(0, errors.Count)
        ' C2 overlaps C1 by 100 mp, C3 lies wholly outside the land, C4 crosses itself at (55, 55),
        ' C5 lies half outside, C6 lies outside and overlaps C3 by 26.3 mp, its own unrounded outline.
        OpenFile(Square(0, 0, 100), Square(10, 10, 20), Square(20, 20, 20), Square(200, 0, 10), New Double() {50, 50, 60, 60, 60, 50, 50, 60}, Square(95, 50, 10), Square(204.74, 5, 10))
        Dim map As TestMap = NewMap()
        errors = map.Errors
        ' Six errors are expected for the six buildings; errors(4) is not checked.
        Assert.Equal(6, errors.Count)
        Assert.Equal("Geometria constructiei C2 se suprapune " & vbCrLf & "  cu geometria constructiei C1 cu 100mp", errors(0).Value)
        Assert.Equal("Geometria constructiei C3 este in afara imobilului teren 1 - nou cu 100mp", errors(1).Value)
        ' In C4 the edges (50,50)-(60,60) and (60,50)-(50,60) cross at their common midpoint (55,
        ' 55).
        Assert.Equal("Imobilul 1 - nou." & vbCrLf & "Poligonul constructiei C4" & vbCrLf & " se intersecteaza cu el insusi in punctul 55 ,55", errors(2).Value)
        Assert.Equal("Geometria constructiei C5 este in afara imobilului teren 1 - nou cu 50mp", errors(3).Value)
        Assert.Equal("Geometria constructiei C6 se suprapune " & vbCrLf & "  cu geometria constructiei C3 cu 26.3mp", errors(5).Value)
        ' Turning the error overlay off must remove ink, so the errors are drawn on the map.
        map.ShowErrors = False
        Dim clean As Integer = Ink(map)
        map.ShowErrors = True
        Assert.True(Ink(map) > clean)
    End Sub

    ''' <summary>
    ''' Builds a bare PolygonGDI from x, y pairs, with points named "1", "2"... as in the file.
    ''' </summary>
    Private Shared Function Outline(ByVal ParamArray xy As Double()) As PolygonGDI
        Dim pts As New PointsGDI
        For k As Integer = 0 To xy.Length - 1 Step 2
            pts.Add(New PointGDI(CStr(k \ 2 + 1), xy(k), xy(k + 1)))
        Next
        Return New PolygonGDI With {.Points = pts}
    End Function

    <Fact>
    Public Sub GeometryValidation_EachErrorKind_AndNoneForACleanOutline()
        Dim msg As String = ""
        Dim land As PolygonGDI = Outline(Square(0, 0, 100))
        ' A triangle well inside the land and without repeated points.
        Dim clean As New GeometryValidation With {.Points = Outline(10, 10, 20, 12, 18, 20).Points}
        ' Or evaluates all three checks, and each must be False for the clean outline.
        Assert.False(clean.IsSelfIntersecting(msg) Or clean.IsSameCoordinate(msg) Or clean.IsOutside(msg, land, Outline(10, 10, 20, 12, 18, 20)))
        ' Segment 2-3, from (10,10) to (20,0), meets segment 4-1, from (20,10) to (0,0), near x =
        ' 13.3. The message names exactly that pair.
        Dim crossed As New GeometryValidation With {.Points = Outline(0, 0, 10, 10, 20, 0, 20, 10).Points}
        Assert.True(crossed.IsSelfIntersecting(msg))
        Assert.StartsWith("Poligonul Teren. Segmentul de linie format din punctul 2 si punctul 3 se intersecteaza cu segmentul de linie format din punctul 4 si punctul 1", msg)
        ' The first two points coincide, so the message names points 1 and 2.
        Dim doubled As New GeometryValidation With {.Points = Outline(0, 0, 0, 0, 10, 0, 10, 10).Points}
        Assert.True(doubled.IsSameCoordinate(msg))
        Assert.Equal("Poligonul Teren. Punctul 1 si punctul 2 au aceleasi coordonate. ", msg)
        ' A square spanning x 90..110 passes the land's edge at 100, so it counts as outside.
        Assert.True(clean.IsOutside(msg, land, Outline(Square(90, 10, 20))))
    End Sub

    <Fact>
    Public Sub GeometryValidation_AxisParallelEdges_EachCrossingReportedOnce()
        Dim msg As String = ""
        ' An L with collinear consecutive edges and a ring that repeats its first point are valid.
        For Each valid As PolygonGDI In {Outline(0, 0, 5, 0, 10, 0, 10, 5, 5, 5, 5, 10, 0, 10), Outline(0, 0, 10, 0, 10, 10, 0, 10, 0, 0)}
            Dim geom As New GeometryValidation With {.Points = valid.Points}
            Assert.False(geom.IsSelfIntersecting(msg))
        Next
        ' A bow-tie, a vertical and a horizontal edge crossing, two overlapping vertical edges.
        For Each crossed As PolygonGDI In {Outline(0, 0, 10, 10, 10, 0, 0, 10), Outline(0, 0, 10, 5, 5, 10, 5, -5), Outline(0, 0, 10, 0, 2, 5, 8, -5), Outline(0, 0, 0, 10, 5, 10, 5, 7, 0, 7, 0, 3, -5, 3, -5, 0)}
            Dim geom As New GeometryValidation With {.Points = crossed.Points}
            Assert.True(geom.IsSelfIntersecting(msg))
            ' An upper bound of 1 means one line break in msg, which the test takes as one report
            ' for the single crossing.
            Assert.Equal(1, UBound(Split(msg, vbCrLf)))
        Next
    End Sub

    <Fact>
    Public Sub Transform_WorldToScreenAndBack()
        ' The world extent is 100 x 50, from topleft (1000, 2000) to bottomright (1100, 1950),
        ' drawn into 500 x 400.
        Dim t As New MapControl.Transform
        Dim topleft As New PointF(1000, 2000), bottomright As New PointF(1100, 1950)
        t.CalculateScale(New SizeF(500, 400), topleft, bottomright)
        ' Zooming to the extent scale makes the transform the full-extent view.
        t.ZoomValue = t.ExtentScale
        Dim s As PointF = t.TransformToScreen(New PointF(1010, 1990), topleft, bottomright)
        Assert.Equal(41, s.X, 3)
        Assert.Equal(41, s.Y, 3)
        ' TransformToWorld takes a screen point with the pan offset added back, so the round trip
        ' must return the world point to 3 decimals.
        Dim w As PointF = t.TransformToWorld(New PointF(s.X + t.PanPositionX, s.Y + t.PanPositionY), topleft, bottomright)
        Assert.Equal(1010, w.X, 3)
        Assert.Equal(1990, w.Y, 3)
    End Sub

    <Fact>
    Public Sub CenterofPolygon_IsTheMiddleOfTheBounds()
        ' The bounds are x 10..30 and y 20..50, giving (20, 35). The average of the five vertices
        ' would give y = 34 instead.
        Dim c As PointGDI = Outline(10, 20, 30, 20, 30, 40, 20, 50, 10, 40).CenterofPolygon()
        Assert.Equal({20.0, 35.0}, {c.X, c.Y})
    End Sub
End Class
