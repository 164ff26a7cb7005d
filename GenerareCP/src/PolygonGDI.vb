' Models a closed polygon as an ordered list of world-coordinate vertices, with edge lengths
' labelled in metres. It turns that list into screen drawing, hit-testing, labels, a coordinate
' table and geometric measures. Edges live in a separate Lines cache that SetLines rebuilds from
' the vertices. Assigning Points triggers that rebuild, but editing the vertex collection in place
' does not, so callers that mutate vertices must call SetLines before Draw or PolygonLines reflect
' the change. Draw paints the name, edges and vertices through a Transform and, in the same pass,
' appends whatever lies under the cursor to the caller's ByRef accumulators. Area applies the
' shoelace formula to the raw coordinates, while CentroidArea goes through a NetTopologySuite
' polygon built from rounded ones.
Option Explicit On
Imports NetTopologySuite.Geometries
Imports NetTopologySuite.Algorithm
Imports GenerareCP.MapControl
Public Class PolygonGDI
    ''' <summary>
    ''' Vertices in drawing order; SetLines, ReturnPath, PolygonNTS, Area and ReturnPolygonDistances
    ''' each add the closing edge from the last vertex back to the first themselves.
    ''' </summary>
    Private _points As New PointsGDI
    Private _pointcolor As Brush
    Private _linecolor As Color
    Private _selectedcolor As Color
    Private _highlightcolor As Color
    Private _linewidth As Byte
    Private _name As String
    ''' <summary>
    ''' Edge cache derived from _points by SetLines; Draw and PolygonLines read it without
    ''' rebuilding it.
    ''' </summary>
    Private _lines As New Lines
    Private _diameter As Integer
    Private _selected As Boolean = False
    Private _showvertex As Boolean = True
    Private _id As Integer
    Private _type As PolygonType = PolygonType.Teren
    ''' <summary>
    ''' Draw picks the edge colour palette and the name colour from this flag together with _type.
    ''' </summary>
    Private _isnew As Boolean = True
    Private _islegal As Boolean = True
    ''' <summary>
    ''' When Draw is called with filtered True, this flag decides whether the polygon keeps normal
    ''' styling and hit-testing (True) or is greyed out (False).
    ''' </summary>
    Private _Singlevisible As Boolean = False

    Public Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property

    Public Property Type() As PolygonType
        Get
            Return _type
        End Get
        Set(ByVal Value As PolygonType)
            _type = Value
        End Set
    End Property

    Public Property IsNew() As Boolean
        Get
            Return _isnew
        End Get
        Set(ByVal Value As Boolean)
            _isnew = Value
        End Set
    End Property

    Public Property IsLegal() As Boolean
        Get
            Return _islegal
        End Get
        Set(ByVal Value As Boolean)
            _islegal = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _name = Value
        End Set
    End Property

    Public ReadOnly Property PolygonNTS() As Polygon
        Get
            Dim r As LinearRing
            Dim cl As New CoordinateList()
            ' Each vertex is rounded to coorddecimals places with Z fixed at 0; Add with False
            ' skips a coordinate equal to the previous one, so neighbours that coincide after
            ' rounding collapse into one.
            For i As Integer = 0 To Points.Count - 1
                Dim c As New CoordinateZ( _
                   Math.Round(CType(Points.Item(i), PointGDI).X, coorddecimals), _
                   Math.Round(CType(Points.Item(i), PointGDI).Y, coorddecimals), _
                    0 _
                    )
                cl.Add(c, False)
            Next

            ' The first vertex is appended again unconditionally to close the ring, since a
            ' LinearRing needs equal first and last coordinates; with no vertices Item(0) throws.
            cl.Add( _
                New CoordinateZ( _
                    Math.Round(CType(Points.Item(0), PointGDI).X, coorddecimals), _
                    Math.Round(CType(Points.Item(0), PointGDI).Y, coorddecimals), _
                    0) _
                )
            ' LinearRing rejects fewer than four coordinates, so an outline with fewer than three
            ' distinct rounded vertices makes this property throw.
            r = New LinearRing(cl.ToCoordinateArray())
            Return New Polygon(r)
        End Get
    End Property

    Public Property Points() As PointsGDI
        Get
            Return _points
        End Get
        Set(ByVal Value As PointsGDI)
            _points = Value
            ' Keeps the edge cache in step with the new collection; this is the only place the
            ' class refreshes it automatically.
            SetLines()
        End Set
    End Property

    Public Property ShowVertex() As Boolean
        Get
            Return _showvertex
        End Get
        Set(ByVal Value As Boolean)
            _showvertex = Value
        End Set
    End Property

    Public Sub SetLines()
        ' Clears the existing collection rather than replacing it, so a reference obtained earlier
        ' from PolygonLines sees the new edges.
        If Not IsNothing(_lines) Then _lines.Clear()
        Dim l As Lines.Line

        ' One edge per consecutive pair i to i+1; Length, InfoLine and LineWidth are fixed at this
        ' moment and do not follow later vertex or width changes.
        For i As Integer = 0 To Points.PointsCount - 2
            l = New Lines.Line
            l.StartPoint = CType(Points.Item(i), PointGDI)
            l.EndPoint = CType(Points.Item(i + 1), PointGDI)
            l.LineWidth = Me.LineWidth
            ' Example: vertices (0,0) and (3,4) give Length sqrt(9+16) = 5, and with vertex
            ' numbers 1 and 2 InfoLine reads "L(1,2)=5.00 m", with the decimal separator taken
            ' from the current culture.
            l.Length = Math.Sqrt((Points.Item(i + 1).X - Points.Item(i).X) ^ 2 + _
                                 (Points.Item(i + 1).Y - Points.Item(i).Y) ^ 2)
            l.InfoLine = "L(" & Points.Item(i).No & "," & Points.Item(i + 1).No & ")=" & _
                            FormatNumber(l.Length, 2, TriState.True, TriState.False, TriState.False) & " m"
            _lines.Add(l)
        Next
        ' Closing edge from the last vertex back to the first; a single vertex yields one
        ' zero-length edge, and an empty list makes Item(-1) throw.
        l = New Lines.Line
        l.StartPoint = CType(Points.Item(Points.PointsCount - 1), PointGDI)
        l.EndPoint = CType(Points.Item(0), PointGDI)
        l.LineWidth = Me.LineWidth
        l.Length = Math.Sqrt((Points.Item(0).X - Points.Item(Points.PointsCount - 1).X) ^ 2 + _
                             (Points.Item(0).Y - Points.Item(Points.PointsCount - 1).Y) ^ 2)
        l.InfoLine = "L(" & Points.Item(Points.PointsCount - 1).no & "," & Points.Item(0).no & ")=" & _
                        FormatNumber(l.Length, 2, TriState.True, TriState.False, TriState.False) & " m"
        _lines.Add(l)

    End Sub

    Public Property Selected() As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal Value As Boolean)
            _selected = Value
        End Set
    End Property

    Public Property LineColor() As Color
        Get
            Return _linecolor
        End Get
        Set(ByVal Value As Color)
            _linecolor = Value
        End Set
    End Property

    Public Property SelectedEntityColor() As Color
        Get
            Return _selectedcolor
        End Get
        Set(ByVal Value As Color)
            _selectedcolor = Value
        End Set
    End Property

    Public Property HighLightColor() As Color
        Get
            Return _highlightcolor
        End Get
        Set(ByVal Value As Color)
            _highlightcolor = Value
        End Set
    End Property

    Public Property PointColor() As Brush
        Get
            Return _pointcolor
        End Get
        Set(ByVal Value As Brush)
            _pointcolor = Value
        End Set
    End Property

    Public Property PointDiameter() As Single
        Get
            Return _diameter
        End Get
        Set(ByVal Value As Single)
            ' Stored as Integer, so CInt rounds with ties to even: 4.5 becomes 4 and 5.5 becomes
            ' 6.
            _diameter = CInt(Value)
        End Set
    End Property

    Public Property LineWidth() As Byte
        Get
            Return _linewidth
        End Get
        Set(ByVal Value As Byte)
            _linewidth = Value
        End Set
    End Property

    ''' <summary>
    ''' Default parameterised property, called as polygon(transform, topleft, bottomright); it
    ''' builds a screen-space path of every edge, including the closing one, and needs at least one
    ''' vertex.
    ''' </summary>
    Default Public ReadOnly Property ReturnPath(ByVal _transform As Transform, _
                                                ByVal topleft As PointF, _
                                                ByVal bottomright As PointF _
                                                ) As Drawing2D.GraphicsPath
        Get
            Dim g As New Drawing2D.GraphicsPath()
            Dim screenStart As PointF
            Dim screenEnd As PointF
            For i As Integer = 0 To _points.Count - 2
                screenStart = _transform.TransformToScreen( _
                    New PointF(CType(_points.Item(i), PointGDI).X, CType(_points.Item(i), PointGDI).Y), _
                    topleft, _
                    bottomright)

                screenEnd = _transform.TransformToScreen( _
                    New PointF(CType(_points.Item(i + 1), PointGDI).X, CType(_points.Item(i + 1), PointGDI).Y), _
                    topleft, _
                    bottomright)
                g.AddLine(screenStart.X, screenStart.Y, screenEnd.X, screenEnd.Y)
            Next
            screenStart = _transform.TransformToScreen( _
                New PointF(CType(_points.Item(_points.Count - 1), PointGDI).X, CType(_points.Item(_points.Count - 1), PointGDI).Y), _
                topleft, _
                bottomright)

            screenEnd = _transform.TransformToScreen( _
                New PointF(CType(_points.Item(0), PointGDI).X, CType(_points.Item(0), PointGDI).Y), _
                topleft, _
                bottomright)
            g.AddLine(screenStart.X, screenStart.Y, screenEnd.X, screenEnd.Y)
            ' Winding instead of the default Alternate, so a self-overlapping outline counts its
            ' overlap as inside rather than as a hole.
            g.FillMode = Drawing2D.FillMode.Winding
            Return g
        End Get
    End Property

    Public ReadOnly Property PolygonLines() As Lines
        Get
            Return _lines
        End Get
    End Property

    Public Property SingleVisible() As Boolean
        Get
            Return _Singlevisible
        End Get
        Set(ByVal Value As Boolean)
            _Singlevisible = Value
        End Set
    End Property

    Private Sub DrawHaloText(ByVal text As String, _
                             ByVal fontname As String, _
                             ByVal size As Decimal, _
                             ByVal style As FontStyle, _
                             ByVal textcolor As Color, _
                             ByVal halocolor As Color, _
                             ByVal location As PointF, _
                             ByVal g As Graphics)
        ' The text becomes a glyph outline path so it can be stroked and filled separately; size
        ' is the em height in the Graphics' world units, and location is the layout's top-left
        ' corner.
        Dim p As New Drawing2D.GraphicsPath()
        Dim ff As New FontFamily(fontname)
        p.AddString(text, _
                        ff, _
                        style, _
                        Convert.ToSingle(size), _
                        location, _
                        System.Drawing.StringFormat.GenericTypographic)

        ' Draw thick borders first.
        Dim pen As New Pen(halocolor, 2)
        g.DrawPath(pen, p)
        pen.Dispose()

        ' Then fill the path.

        Dim brush As New SolidBrush(textcolor)
        ' Filling after the 2-wide stroke covers the stroke's inner half, leaving about one unit
        ' of halo colour around each glyph.
        g.FillPath(brush, p)
        brush.Dispose()

        p.Dispose()
        ff.Dispose()
    End Sub

    Public Sub Draw(ByVal transform As Transform, _
                    ByVal focused As Boolean, _
                    ByVal p As PointF, _
                    ByVal g As Graphics, _
                    ByVal bottomright As PointF, _
                    ByVal topleft As PointF, _
                    ByVal filtered As Boolean, _
                    ByRef fpoints As PointsGDI, _
                    ByRef flines As Lines, _
                    ByRef ftextpoints As String, _
                    ByRef ftextlines As String)

        ' p is the cursor in screen coordinates; when focused is False, notfocus short-circuits
        ' every Focused call below, so all vertices are filled and nothing is collected into the
        ' ByRef accumulators, which this method only ever appends to.
        Dim notfocus As Boolean = Not focused

        ' LineColor is overwritten on every Draw from IsNew and Type, so a value set through the
        ' property lasts only until the next draw; a Type outside these four keeps the previous
        ' colour, and the last two types get the same colour whether new or not.
        If Not IsNew Then
            If Type = PolygonType.Cladire Then
                LineColor = Color.Orange
            ElseIf Type = PolygonType.Teren Then
                LineColor = Color.Brown
            ElseIf Type = PolygonType.Lucrare_tehnica Then
                LineColor = Color.Purple
            ElseIf Type = PolygonType.Expertiza_judiciara Then
                LineColor = Color.OrangeRed
            End If
        Else
            If Type = PolygonType.Cladire Then
                LineColor = Color.Blue
            ElseIf Type = PolygonType.Teren Then
                LineColor = Color.Green
            ElseIf Type = PolygonType.Lucrare_tehnica Then
                LineColor = Color.Purple
            ElseIf Type = PolygonType.Expertiza_judiciara Then
                LineColor = Color.OrangeRed
            End If
        End If

        'Draw polygon name
        If transform.ShowPolygonName Then
            If Points.PointsCount > 0 Then
                ' The name is centred on the area centroid by subtracting half the measured text
                ' size from the centroid's screen position.
                Dim center As PointGDI = CentroidArea()
                Dim centerscreen As PointF = transform.TransformToScreen( _
                    New PointF(CType(center.X, Single), CType(center.Y, Single)), _
                    topleft, _
                    bottomright)
                Dim namesize As SizeF
                Using namefont As New Font("Arial", 14, FontStyle.Bold)
                    namesize = g.MeasureString(Name, namefont)
                End Using
                ' Colour precedence: filtered and not singled out gives light gray; otherwise new
                ' polygons are black and existing ones gray.
                If filtered And Not _Singlevisible Then
                    DrawHaloText(Name, "Arial", 14, FontStyle.Bold, Color.LightGray, Color.LightYellow, _
                                 New PointF(centerscreen.X - namesize.Width / 2, centerscreen.Y - namesize.Height / 2), g)
                ElseIf IsNew Then
                    DrawHaloText(Name, "Arial", 14, FontStyle.Bold, Color.Black, Color.LightYellow, _
                                 New PointF(centerscreen.X - namesize.Width / 2, centerscreen.Y - namesize.Height / 2), g)
                Else
                    DrawHaloText(Name, "Arial", 14, FontStyle.Bold, Color.Gray, Color.LightYellow, _
                                 New PointF(centerscreen.X - namesize.Width / 2, centerscreen.Y - namesize.Height / 2), g)
                End If
            End If
        End If

        'Draw Lines
        For Each l As Lines.Line In _lines
            Dim startpoint As PointF = transform.TransformToScreen( _
            New PointF(CType(l.StartPoint.X, Single), CType(l.StartPoint.Y, Single)), _
            topleft, _
            bottomright)
            Dim endpoint As PointF = transform.TransformToScreen( _
            New PointF(CType(l.EndPoint.X, Single), CType(l.EndPoint.Y, Single)), _
            topleft, _
            bottomright)
            ' Normal styling applies when no filter is active or this polygon is the singled-out
            ' one; for example, filtered True with _Singlevisible False falls to the light-gray,
            ' 1-pixel dashed branch.
            If (filtered And _Singlevisible) Or Not filtered Then
                ' Selection shows as a red pen twice LineWidth wide, except on a singled-out
                ' polygon, which keeps its type colour.
                If Selected And Not _Singlevisible Then
                    Using redpen As New Pen(Color.Red, CType(LineWidth * 2, Single))
                        g.DrawLine(redpen, _
                        startpoint.X, startpoint.Y, endpoint.X, endpoint.Y)
                    End Using
                Else
                    Dim selectedpen As New Pen(LineColor, CType(LineWidth, Single))
                    ' IsLegal False turns the type-coloured pen dotted.
                    If Not Me.IsLegal Then
                        selectedpen.DashStyle = Drawing2D.DashStyle.Dot
                    End If
                    g.DrawLine(selectedpen, _
                                        startpoint.X, startpoint.Y, _
                                        endpoint.X, endpoint.Y)
                    selectedpen.Dispose()
                End If

            Else
                Dim selectedpen As New Pen(Color.LightGray, 1)
                selectedpen.DashStyle = Drawing2D.DashStyle.Dash
                g.DrawLine(selectedpen, _
                                    startpoint.X, startpoint.Y, _
                                    endpoint.X, endpoint.Y)
                selectedpen.Dispose()
            End If
        Next

        'draw points
        Dim s As PointGDI
        If ShowVertex Then
            If (filtered And _Singlevisible) Or Not filtered Then
                For i As Integer = 0 To Points.PointsCount - 1
                    s = CType(Points.Item(i), PointGDI)
                    Dim screenp As PointF = transform.TransformToScreen( _
                       New PointF(CType(s.X, Single), CType(s.Y, Single)), _
                       topleft, _
                           bottomright)

                    ' A vertex under the cursor is skipped here instead of filled, so only
                    ' vertices that are not hovered get the PointColor dot and optional number;
                    ' the cursor is passed in world coordinates, as Line.Focused also expects.
                    If notfocus OrElse Not s.Focused(transform.TransformToWorld( _
                                                     p, topleft, bottomright), _
                                                     transform, PointDiameter, topleft, bottomright _
                                                     ) Then
                        g.FillEllipse(PointColor, _
                                                    screenp.X - PointDiameter / 2, _
                                                    screenp.Y - PointDiameter / 2, _
                                                    PointDiameter, _
                                                    PointDiameter)
                        If transform.ShowPointsNumber Then
                            ' The number text starts at the vertex centre, so it sits below and to
                            ' the right of the dot.
                            DrawHaloText(s.No, "Arial", 12, FontStyle.Regular, Color.Black, Color.LightYellow, screenp, g)
                        End If
                    End If
                Next
            End If
        End If

        ' Edges under the cursor go into flines and into ftextlines as "Name-InfoLine" entries
        ' joined by CRLF; the empty-string check keeps the first entry from starting with a line
        ' break, so text from several polygons accumulates cleanly.
        If (filtered And _Singlevisible) Or Not filtered Then
            For Each l As Lines.Line In _lines
                If notfocus OrElse Not l.Focused(transform.TransformToWorld( _
                                                p, topleft, bottomright), _
                                                transform, topleft, bottomright _
                                                ) Then
                    Continue For
                End If
                flines.Add(l)
                If ftextlines = "" Then
                    ftextlines = ftextlines & Me.Name & "-" & l.InfoLine
                Else
                    ftextlines = ftextlines & vbCrLf & Me.Name & "-" & l.InfoLine
                End If
            Next
        End If

        ' Hovered vertices are collected the same way as "Name-No", but only while ShowVertex is
        ' on, so hidden vertices cannot be picked.
        If ShowVertex Then
            If (filtered And _Singlevisible) Or Not filtered Then
                For i As Integer = 0 To Points.PointsCount - 1
                    s = CType(Points.Item(i), PointGDI)
                    If notfocus OrElse Not s.Focused(transform.TransformToWorld( _
                                                 p, topleft, bottomright), _
                                                 transform, PointDiameter, topleft, bottomright _
                                                 ) Then
                        Continue For
                    End If
                    fpoints.Add(s)
                    If ftextpoints = "" Then
                        ftextpoints = ftextpoints & Me.Name & "-" & s.No
                    Else
                        ftextpoints = ftextpoints & vbCrLf & Me.Name & "-" & s.No
                    End If
                Next
            End If
        End If

    End Sub

    Public Function ReturnCoords() As DataTable
        Dim dt As New DataTable()
        Dim colNumar, colX, colY As DataColumn

        ' The columns are created without a type, so all three hold strings; X and Y are stored as
        ' pre-formatted text.
        colNumar = New DataColumn("Numar")
        colX = New DataColumn("X")
        colY = New DataColumn("Y")

        'Ads the columns to the datatable
        dt.Columns.Add(colNumar)
        dt.Columns.Add(colX)
        dt.Columns.Add(colY)


        For i As Integer = 0 To _points.Count - 1
            Dim row As DataRow
            row = dt.NewRow()
            row("Numar") = CType(_points.Item(i), PointGDI).No
            ' Rounded to coorddecimals places, then formatted with at least one integer digit and
            ' exactly three decimals; with coorddecimals of 2, for example, 1234.56789 becomes
            ' 1234.57 and then "1234.570".
            row("X") = Format(Math.Round(CType(_points.Item(i), PointGDI).X, coorddecimals), "#####0.000")
            row("Y") = Format(Math.Round(CType(_points.Item(i), PointGDI).Y, coorddecimals), "#####0.000")
            dt.Rows.Add(row)
        Next

        Return dt
    End Function

    Public Function Area() As Double
        Try

            Dim suma As Double
            Dim coordonate(0, 0) As Double
            Dim puncte As PointsGDI = Points
            ' Row 0 holds the last vertex and rows 1..n hold the vertices in order, so pairing row
            ' p with row p+1 walks every edge, including the closing one, without wrap-around
            ' indexing.
            ReDim coordonate(0 To puncte.PointsCount, 0 To 2)
            Dim p As Integer
            For p = puncte.PointsCount - 1 To 0 Step -1
                coordonate(p + 1, 1) = puncte.Item(p).X
                coordonate(p + 1, 2) = puncte.Item(p).Y
            Next

            coordonate(0, 0) = puncte.Item(puncte.PointsCount - 1).No
            coordonate(0, 1) = puncte.Item(puncte.PointsCount - 1).X
            coordonate(0, 2) = puncte.Item(puncte.PointsCount - 1).Y

            For p = 0 To puncte.PointsCount - 1
                ' Shoelace sum on unrounded coordinates, so the result can differ slightly from
                ' PolygonNTS.Area. For the unit square (0,0),(1,0),(1,1),(0,1) the terms are 0, 0,
                ' 1 and 1, so suma is 2 and the method returns 1; the sign depends on vertex
                ' order, hence Math.Abs.
                suma = suma + coordonate(p, 1) * coordonate(p + 1, 2) - coordonate(p + 1, 1) * coordonate(p, 2)
            Next
            Return Math.Abs(suma / 2)
        Catch ex As Exception
            ' Any exception, such as Item(-1) on an empty list, returns 0, so a result of 0 means
            ' either zero area or a failed computation.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Swaps X and Y of every vertex in place. Row 0 of coordonate is not used.
    ''' </summary>
    Public Sub XYToYX()
        Try

            Dim p As Integer
            Dim coordonate(0, 0) As Object
            Dim point As PointGDI
            Dim puncte As PointsGDI = Points
            ' ReDim gives rows 0..PointsCount; rows 1..PointsCount mirror vertices
            ' 0..PointsCount-1.
            ReDim coordonate(puncte.PointsCount(), 2)
            For p = 1 To puncte.PointsCount
                coordonate(p, 0) = puncte.Item(p - 1).no
                coordonate(p, 1) = puncte.Item(p - 1).X
                coordonate(p, 2) = puncte.Item(p - 1).Y
            Next

            ' puncte is the same collection object as Points, so the data must be copied out
            ' before this clear; _lines is not rebuilt here, so SetLines is needed for the edges
            ' to follow the swap.
            puncte.RemoveAll()

            ' UBound returns the first dimension's upper bound, PointsCount, so every copied row
            ' is re-added with X and Y exchanged.
            For p = 1 To UBound(coordonate)
                point = New PointGDI
                point.No = coordonate(p, 0)
                point.X = coordonate(p, 2)
                point.Y = coordonate(p, 1)
                puncte.Add(point)
            Next

        Catch ex As Exception
            ' Errors are shown in a modal box instead of being rethrown; a failure after RemoveAll
            ' leaves the vertex list partly rebuilt.
            MsgBox(ex.Message & " " & ex.Source, MsgBoxStyle.Critical, "Eroare")
        End Try
    End Sub

    Public Function ReturnPolygonNameLabel() As LabelGDI
        Dim l As New LabelGDI
        l.Value = Me.Name
        ' The label is placed at the area centroid of the rounded outline, the same point Draw
        ' uses to centre the name.
        Dim cntr As PointGDI = CentroidArea()
        l.X = cntr.X
        l.Y = cntr.Y
        l.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Bold, GraphicsUnit.Point)
        l.TextColor = Color.Red
        l.Rotation = 0
        l.LabelType = LabelGDI.LabelTypeEnum.PolygonName
        l.Polygon = Me
        Return l

    End Function
    Public Function ReturnVertexNumber() As LabelsGDI
        Dim l As LabelGDI
        Dim lbls As New LabelsGDI

        Dim p As PointGDI

        ' One label per vertex at its world position, carrying the vertex number as text and a new
        ' Font instance each.
        For i As Integer = 0 To Points.Count - 1
            l = New LabelGDI
            p = CType(Points.Item(i), PointGDI)
            l.Value = p.No
            l.X = p.X
            l.Y = p.Y
            l.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
            l.Polygon = Me
            l.LabelType = LabelGDI.LabelTypeEnum.VertexNumber
            l.TextColor = Color.RoyalBlue
            lbls.Add(l)
        Next

        Return lbls
    End Function

    Public Function ReturnPolygonDistances() As LabelsGDI
        Dim l As LabelGDI
        Dim lbls As New LabelsGDI
        Dim p1, p2 As PointGDI

        For i As Integer = 0 To Points.Count - 2
            l = New LabelGDI
            p1 = CType(Points.Item(i), PointGDI)
            p2 = CType(Points.Item(i + 1), PointGDI)
            ' The length is rounded to 2 decimals and concatenated as text, so 5 gives "5 m" with
            ' no trailing zeros, unlike the "5.00 m" in SetLines' InfoLine.
            l.Value = Math.Round(Math.Sqrt((p1.X - p2.X) ^ 2 + (p1.Y - p2.Y) ^ 2), 2) & " m"
            l.X = (p1.X + p2.X) / 2
            l.Y = (p1.Y + p2.Y) / 2

            ' The label is nudged 0.2 world units diagonally off the midpoint, in a direction
            ' chosen by the signs of the X and Y change; horizontal or vertical edges match no
            ' branch and keep the exact midpoint. Example: p1 (0,0) to p2 (1,1) takes the third
            ' branch and moves (0.5,0.5) to (0.3,0.7).
            If p1.X > p2.X And p1.Y > p2.Y Then
                l.X = l.X + 0.2
                l.Y = l.Y - 0.2
            ElseIf p1.X < p2.X And p1.Y > p2.Y Then
                l.X = l.X + 0.2
                l.Y = l.Y + 0.2
            ElseIf p1.X < p2.X And p1.Y < p2.Y Then
                l.X = l.X - 0.2
                l.Y = l.Y + 0.2
            ElseIf p1.X > p2.X And p1.Y < p2.Y Then
                l.X = l.X - 0.2
                l.Y = l.Y - 0.2
            End If

            l.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
            ' Rotation in degrees is atan(dx/dy) plus 90 or 270 by quadrant; (0,0) to (1,1) gives
            ' 45 + 270 = 315, and (0,0) to (0,3) gives 0 + 90 = 90.
            If p2.Y > p1.Y Then
                If p2.X > p1.X Then
                    l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 270
                Else
                    l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 90
                End If
            Else
                If p2.X > p1.X Then
                    l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 90
                Else
                    l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 270
                End If
            End If
            ' For a horizontal edge dy is 0, so dx/dy is plus or minus Infinity and atan gives
            ' plus or minus 90; (0,0) to (2,0) reaches 180 above, and this step makes it 360.
            ' Identical endpoints give 0/0, so the rotation is NaN.
            If p2.Y = p1.Y Then
                l.Rotation = l.Rotation + 180
            End If
            l.Polygon = Me
            l.LabelType = LabelGDI.LabelTypeEnum.DistanceLine
            l.TextColor = Color.Violet
            lbls.Add(l)
        Next

        ' The closing edge is built like the loop body, but with a bold font and a rotation chosen
        ' by the sign of the Y change alone, without the horizontal +180 step.
        l = New LabelGDI
        p1 = CType(Points.Item(Points.Count - 1), PointGDI)
        p2 = CType(Points.Item(0), PointGDI)
        l.Value = Math.Round(Math.Sqrt((p1.X - p2.X) ^ 2 + (p1.Y - p2.Y) ^ 2), 2) & " m"
        l.X = (p1.X + p2.X) / 2
        l.Y = (p1.Y + p2.Y) / 2

        If p1.X > p2.X And p1.Y > p2.Y Then
            l.X = l.X + 0.2
            l.Y = l.Y - 0.2
        ElseIf p1.X < p2.X And p1.Y > p2.Y Then
            l.X = l.X + 0.2
            l.Y = l.Y + 0.2
        ElseIf p1.X < p2.X And p1.Y < p2.Y Then
            l.X = l.X - 0.2
            l.Y = l.Y + 0.2
        ElseIf p1.X > p2.X And p1.Y < p2.Y Then
            l.X = l.X - 0.2
            l.Y = l.Y - 0.2
        End If

        l.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Bold, GraphicsUnit.Point)
        If p2.Y > p1.Y Then
            l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 270
        Else
            l.Rotation = Math.Atan((p2.X - p1.X) / (p2.Y - p1.Y)) * (180 / Math.PI) + 90
        End If

        l.Polygon = Me
        l.LabelType = LabelGDI.LabelTypeEnum.DistanceLine
        l.TextColor = Color.Violet
        lbls.Add(l)

        Return lbls
    End Function

    Public Function CentroidArea() As PointGDI
        ' Computed on PolygonNTS, so it uses the rounded, closed ring and throws wherever that
        ' property throws.
        Dim p As Polygon = PolygonNTS
        Dim c As Coordinate = New Centroid(p).GetCentroid()
        ' A zero-area ring has no area centroid: NaN, as NTS 1.x CentroidArea gave. NTS 2.6 would
        ' fall back to the centroid of the outline.
        If p.Area = 0 Then c = New Coordinate(Double.NaN, Double.NaN)
        ' The returned point is always numbered "1", whatever the vertex numbers are.
        Return New PointGDI("1", c.X, c.Y)

    End Function

    Public Function GravityPoint() As PointGDI
        Dim sumx, sumy As Double
        Dim gravp As New PointGDI
        Dim i, pcount As Integer
        ' A plain mean of the vertex coordinates, not the area centroid: the square
        ' (0,0),(2,0),(2,2),(0,2) with an extra vertex at (1,0) gives (1,0.8), while CentroidArea
        ' stays at (1,1).
        With Points
            pcount = .PointsCount
            For i = 0 To pcount - 1
                sumx += .Item(i).X
            Next
            For i = 0 To pcount - 1
                sumy += .Item(i).Y
            Next
        End With
        gravp.No = Name
        ' With no vertices both sums and pcount are 0, so the Double division yields NaN instead
        ' of throwing; the polygon name goes into the vertex-number field.
        gravp.X = sumx / pcount
        gravp.Y = sumy / pcount
        Return gravp
    End Function

    Public Function CenterofPolygon() As PointGDI
        Dim pgcenter As New PointGDI
        Dim minx, maxx, miny, maxy As Double
        Dim i, pcount As Integer
        With Points
            ' Centre of the axis-aligned bounding box; an empty list throws at Item(0). Vertices
            ' (0,0),(4,0),(1,3) give a box spanning 0..4 by 0..3 and a centre of (2,1.5).
            maxx = .Item(0).X
            minx = .Item(0).X
            miny = .Item(0).Y
            maxy = .Item(0).Y
            pcount = .PointsCount
            For i = 1 To pcount - 1
                ' ElseIf is enough because min and max start equal, so a single value cannot both
                ' exceed the max and undercut the min.
                If .Item(i).X > maxx Then
                    maxx = .Item(i).X
                ElseIf .Item(i).X < minx Then
                    minx = .Item(i).X
                End If
                If .Item(i).Y > maxy Then
                    maxy = .Item(i).Y
                ElseIf .Item(i).Y < miny Then
                    miny = .Item(i).Y
                End If
            Next i
        End With
        pgcenter.No = Name
        pgcenter.X = (minx + maxx) / 2
        pgcenter.Y = (miny + maxy) / 2
        Return pgcenter
    End Function

    ''' <summary>
    ''' A typed list of the parcel edges. LinesCount returns the number of edges.
    ''' </summary>
    Public Class Lines
        Inherits System.Collections.CollectionBase

        Public Sub Add(ByVal value As Line)
            Me.List.Add(value)
        End Sub

        Default Public Property Item(ByVal index As Integer) As Line
            Get
                Return CType(List.Item(index), Line)
            End Get
            Set(ByVal Value As Line)
                List.Item(index) = Value
            End Set
        End Property

        Public Function LinesCount() As Integer
            Return List.Count
        End Function

        Public Sub Remove(ByVal index As Integer)
            List.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' Removal by value matches with Equals, which Line does not override, so only the very
        ''' same instance is removed.
        ''' </summary>
        Public Sub Remove(ByVal value As Line)
            List.Remove(value)
        End Sub

        Public Sub RemoveAll()
            List.Clear()
        End Sub

        ''' <summary>
        ''' An edge holds references to its two endpoints, while Length and InfoLine are values set
        ''' by SetLines that do not update on their own.
        ''' </summary>
        Public Class Line
            Private _startpoint As PointGDI
            Private _endpoint As PointGDI
            Private _linewidth As Byte
            Private _infoline As String
            Private _length As Double

            Public Property Length() As Double
                Get
                    Return _length
                End Get
                Set(ByVal Value As Double)
                    _length = Value
                End Set
            End Property

            Public Property InfoLine() As String
                Get
                    Return _infoline
                End Get
                Set(ByVal Value As String)
                    _infoline = Value
                End Set
            End Property

            Public Property StartPoint() As PointGDI
                Get
                    Return _startpoint
                End Get
                Set(ByVal Value As PointGDI)
                    _startpoint = Value
                End Set
            End Property

            Public Property EndPoint() As PointGDI
                Get
                    Return _endpoint
                End Get
                Set(ByVal Value As PointGDI)
                    _endpoint = Value
                End Set
            End Property

            Public Property LineWidth() As Byte
                Get
                    Return _linewidth
                End Get
                Set(ByVal Value As Byte)
                    _linewidth = Value
                End Set
            End Property

            Public Function Focused(ByVal p As PointF, _
                                    ByVal _transform As Transform, _
                                    ByVal topleft As PointF, _
                                    ByVal bottomright As PointF _
                                    ) As Boolean
                ' p is a world point; the result tells whether its screen position lies on the
                ' edge's outline as tested with this 2-pixel pen.
                Dim pen As New Pen(Color.Black, 2)
                Dim graph As New Drawing2D.GraphicsPath()
                Try
                Dim screenStart As PointF = _transform.TransformToScreen( _
               New PointF(CType(StartPoint.X, Single), _
                        CType(StartPoint.Y, Single)), _
               topleft, _
                bottomright)
                Dim screenEnd As PointF = _transform.TransformToScreen( _
               New PointF(CType(EndPoint.X, Single), _
                        CType(EndPoint.Y, Single)), _
               topleft, _
                bottomright)

                ' Endpoints that round to the same pixel would make a degenerate path, so such an
                ' edge is never reported as hit.
                If Math.Round(screenStart.X) - Math.Round(screenEnd.X) = 0 And Math.Round(screenStart.Y) - Math.Round(screenEnd.Y) = 0 Then
                    Return False
                Else

                    graph.AddLine(screenStart.X, screenStart.Y, screenEnd.X, screenEnd.Y)

                    ' Widening applies only when the world edge is neither vertical nor horizontal
                    ' at one decimal; axis-aligned edges are tested as the bare segment, diagonal
                    ' ones against the borders of a band around it.
                    If Not (Math.Round(_startpoint.X, 1) = Math.Round(_endpoint.X, 1)) And Not (Math.Round(_startpoint.Y, 1) = Math.Round(_endpoint.Y, 1)) Then
                        graph.Widen(pen)
                    End If

                    graph.FillMode = Drawing2D.FillMode.Winding
                    If graph.IsOutlineVisible( _
                        _transform.TransformToScreen( _
                        p, _
                        topleft, _
                        bottomright), _
                        pen _
                        ) Then
                        Return True
                    Else
                        Return False
                    End If
                End If
                Finally
                    ' Finally runs on every Return above, so the pen and path are disposed on each
                    ' way out.
                    pen.Dispose()
                    graph.Dispose()
                End Try
            End Function
        End Class

    End Class

End Class
