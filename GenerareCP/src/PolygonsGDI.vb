''' <summary>
''' Collection of PolygonGDI items. Add, Insert, Item, Remove, RemoveAt, Clear, Count, Contains,
''' IndexOf and ToArray all go to the private _list, so the storage inherited from ArrayList stays
''' empty.
''' </summary>
Public Class PolygonsGDI : Inherits ArrayList
    ''' <summary>
    ''' Backing store for every override in this class. Items are cast to PolygonGDI wherever they
    ''' are read, so anything else added here fails at the first cast in CenterOfEntities, Draw or
    ''' GetLabels.
    ''' </summary>
    Private _list As ArrayList = New ArrayList
    ''' <summary>
    ''' Holds (smallest X, largest Y) of all vertices, so Y grows upward here. The value is only as
    ''' fresh as the last CenterOfEntities call.
    ''' </summary>
    Private _TopLeftPoint As PointF
    ''' <summary>
    ''' Holds (largest X, smallest Y) of all vertices, set in the same pass as _TopLeftPoint.
    ''' </summary>
    Private _BottomRightPoint As PointF
    Private _CenterPoint As PointF

    ''' <summary>
    ''' Recomputes the bounds after every add, so each call walks every vertex of every polygon. The
    ''' returned index is the new item's position in _list.
    ''' </summary>
    Public Overrides Function Add(ByVal value As Object) As Integer
        _list.Add(value)
        CenterOfEntities()
        Return _list.Count - 1
    End Function

    ''' <summary>
    ''' Inserting also refreshes the bounds, the same way Add does.
    ''' </summary>
    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        _list.Insert(index, value)
        CenterOfEntities()
    End Sub
    Public Overrides Function Contains(ByVal item As Object) As Boolean
        Return _list.Contains(item)
    End Function
    Public Overrides Function IndexOf(ByVal value As Object) As Integer
        Return _list.IndexOf(value)
    End Function
    Public Overrides Function ToArray() As Object()
        Return _list.ToArray()
    End Function
    Public Overrides Function ToArray(ByVal type As Type) As Array
        Return _list.ToArray(type)
    End Function

    ''' <summary>
    ''' The setter replaces an item without calling CenterOfEntities, so the stored corners keep
    ''' their previous values.
    ''' </summary>
    Public Overrides Property Item(ByVal index As Integer) As Object
        Get
            Return _list.Item(index)
        End Get
        Set(ByVal Value As Object)
            _list.Item(index) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the same number as Count.
    ''' </summary>
    Public Function PolygonsCount() As Integer
        Return _list.Count
    End Function
    ''' <summary>
    ''' Finds the bounding box of all vertices in one pass and stores the corners and the center
    ''' point. With no polygons, or only empty ones, every value stays 0.
    ''' </summary>
    Public Function CenterOfEntities() As PointF
        Dim x(1) As Double
        Dim y(1) As Double
        ' The first vertex found seeds min and max, so coordinates are never compared against the
        ' initial zeros.
        Dim FirstInit As Boolean = False
        For i As Integer = 0 To _list.Count - 1
            If CType(_list(i), PolygonGDI).Points.PointsCount > 0 Then
                If Not FirstInit Then
                    x(0) = CType(CType(_list(i), PolygonGDI).Points(0), PointGDI).X
                    x(1) = CType(CType(_list(i), PolygonGDI).Points(0), PointGDI).X
                    y(0) = CType(CType(_list(i), PolygonGDI).Points(0), PointGDI).Y
                    y(1) = CType(CType(_list(i), PolygonGDI).Points(0), PointGDI).Y
                    FirstInit = True
                End If
                For j As Integer = 0 To CType(_list(i), PolygonGDI).Points.PointsCount - 1
                    Dim point As PointGDI = CType(CType(_list(i), PolygonGDI).Points(j), PointGDI)
                    ' Index 0 holds the minimum and index 1 the maximum. A value that lowers the
                    ' minimum cannot also raise the maximum, so the Else branch is enough.
                    If x(0) > point.X Then x(0) = point.X Else If x(1) < point.X Then x(1) = point.X
                    If y(0) > point.Y Then y(0) = point.Y Else If y(1) < point.Y Then y(1) = point.Y
                Next
            End If
        Next
        ' Example: vertices (2,3) and (10,7) give TopLeft (2,7) and BottomRight (10,3).
        With _TopLeftPoint
            .X = x(0)
            .Y = y(1)
        End With
        With _BottomRightPoint
            .X = x(1)
            .Y = y(0)
        End With
        ' The result is half the span on each axis. For the example above, that is (4,2), not the
        ' midpoint of the corners.
        With _CenterPoint
            .X = (x(1) - x(0)) / 2
            .Y = (y(1) - y(0)) / 2
        End With
        Return _CenterPoint
    End Function
    Public Function BottomRightPoint() As PointF
        Return _BottomRightPoint
    End Function
    Public Function TopLeftPoint() As PointF
        Return _TopLeftPoint
    End Function
    ''' <summary>
    ''' For the example above, this gives X=2, Y=7, Width=8, Height=4. Height is top minus bottom,
    ''' so it is positive when Y grows upward.
    ''' </summary>
    Public ReadOnly Property Extent() As RectangleF
        Get
            Return New RectangleF(_TopLeftPoint.X, _TopLeftPoint.Y, _BottomRightPoint.X - _TopLeftPoint.X, _TopLeftPoint.Y - _BottomRightPoint.Y)
        End Get
    End Property
    ''' <summary>
    ''' Draws the highlight overlay on top of an already drawn map. It rings and fills each gathered
    ''' vertex, thickens each gathered segment, and shows the two texts in yellow boxes anchored at
    ''' p.
    ''' </summary>
    Public Sub DrawFocused(transform As MapControl.Transform, points As PointsGDI, lines As PolygonGDI.Lines, _
                            pointsText As String, linestext As String, p As PointF, g As Graphics)
        ' Colors, point size and line width all come from the first polygon in the list, so the
        ' list must not be empty here.
        Dim firstPolygon As PolygonGDI = CType(Me(0), PolygonGDI)
        For i As Integer = 0 To points.Count - 1
            Dim point As PointGDI = CType(points(i), PointGDI)
            Dim newP As New PointF(point.X, point.Y)
            ' The current bounds are passed with every point, so the screen position depends on
            ' the last CenterOfEntities call.
            Dim transformedPoint As PointF = transform.TransformToScreen(newP, TopLeftPoint, BottomRightPoint)
            ' The highlight ring, 3 pixels wide, is drawn first. The fill comes after, so the
            ' PointColor disc covers the inner part of the ring.
            Using ringPen As New Pen(firstPolygon.HighLightColor, 3)
                g.DrawEllipse(ringPen, transformedPoint.X - firstPolygon.PointDiameter / 2, transformedPoint.Y - _
                              firstPolygon.PointDiameter / 2, firstPolygon.PointDiameter, firstPolygon.PointDiameter)
            End Using
            g.FillEllipse(firstPolygon.PointColor, transformedPoint.X - firstPolygon.PointDiameter / 2, transformedPoint.Y - _
                          firstPolygon.PointDiameter / 2, firstPolygon.PointDiameter, firstPolygon.PointDiameter)
        Next
        For Each Line As PolygonGDI.Lines.Line In lines
            Dim transformedPoint1 As PointF = transform.TransformToScreen(New PointF(Line.StartPoint.X, Line.StartPoint.Y), TopLeftPoint, BottomRightPoint)
            Dim transformedPoint2 As PointF = transform.TransformToScreen(New PointF(Line.EndPoint.X, Line.EndPoint.Y), TopLeftPoint, BottomRightPoint)
            ' Highlighted segments are drawn at twice the polygon's normal line width.
            Using linePen As New Pen(firstPolygon.HighLightColor, firstPolygon.LineWidth * 2)
                g.DrawLine(linePen, transformedPoint1.X, transformedPoint1.Y, transformedPoint2.X, transformedPoint2.Y)
            End Using
        Next
        ' The font, the format and the thin border pen are shared by both text boxes and are
        ' disposed when the block ends.
        Using textFont As New Font("Arial", 8, FontStyle.Regular), textFormat As New StringFormat, borderPen As New Pen(Color.Black, 0.1)
        If pointsText <> "" Then
            pointsText = "Puncte:" + vbNewLine + pointsText
            ' Both boxes are sized from the measured text. Their bottom edge sits at p shifted
            ' back by the pan offset.
            Dim pointsTextSizeF As SizeF = g.MeasureString(pointsText, textFont, p, textFormat)
            ' The vertex box is pushed left by its own width plus 3, so it ends just left of p.
            ' The segment box below starts at p, so the two boxes sit side by side.
            g.FillRectangle(Brushes.LightYellow, New RectangleF(New PointF(p.X - transform.PanPositionX - pointsTextSizeF.Width - 3, _
                            p.Y - transform.PanPositionY - pointsTextSizeF.Height), pointsTextSizeF))
            g.DrawRectangle(borderPen, p.X - transform.PanPositionX - pointsTextSizeF.Width - 3, p.Y - transform.PanPositionY - pointsTextSizeF.Height, _
                            pointsTextSizeF.Width, pointsTextSizeF.Height)
            g.DrawString(pointsText, textFont, Brushes.Black, p.X - transform.PanPositionX - pointsTextSizeF.Width - 3, p.Y - transform.PanPositionY - pointsTextSizeF.Height)
        End If
        If linestext <> "" Then
            linestext = "Segmente:" + vbNewLine + linestext
            Dim linesTextSizeF As SizeF = g.MeasureString(linestext, textFont, p, textFormat)
            g.FillRectangle(Brushes.LightYellow, New RectangleF(New PointF(p.X - transform.PanPositionX, _
                            p.Y - transform.PanPositionY - linesTextSizeF.Height), linesTextSizeF))
            g.DrawRectangle(borderPen, p.X - transform.PanPositionX, p.Y - transform.PanPositionY - linesTextSizeF.Height, _
                             linesTextSizeF.Width, linesTextSizeF.Height)
            g.DrawString(linestext, textFont, Brushes.Black, p.X - transform.PanPositionX, p.Y - transform.PanPositionY - linesTextSizeF.Height)
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Draws every polygon in two passes, so the highlighted ones are painted last and stay on top.
    ''' The points, lines and both texts are handed to each polygon's Draw and then to DrawFocused.
    ''' </summary>
    Public Sub Draw(transform As MapControl.Transform, focused As Boolean, p As PointF, g As Graphics, filtered As Boolean)
        Dim i As Integer
        Dim points As PointsGDI
        Dim pointsText As String = ""
        Dim lines As PolygonGDI.Lines
        Dim linestext As String = ""
        points = New PointsGDI
        lines = New PolygonGDI.Lines
        ' When filtered, SingleVisible polygons form the top layer. Every other polygon is drawn
        ' with focused forced to False, so only the top layer takes part in focus highlighting.
        If filtered Then
            For i = 0 To _list.Count - 1
                If Not CType(_list(i), PolygonGDI).SingleVisible Then CType(_list(i), PolygonGDI).Draw(transform, False, p, g, BottomRightPoint, TopLeftPoint, filtered, points, lines, pointsText, linestext)
            Next
            For i = 0 To _list.Count - 1
                If CType(_list(i), PolygonGDI).SingleVisible Then CType(_list(i), PolygonGDI).Draw(transform, focused, p, g, BottomRightPoint, TopLeftPoint, filtered, points, lines, pointsText, linestext)
            Next
        Else
            ' When not filtered, Selected polygons form the top layer, and both passes use the
            ' caller's focused flag.
            For i = 0 To _list.Count - 1
                If Not CType(_list(i), PolygonGDI).Selected Then CType(_list(i), PolygonGDI).Draw(transform, focused, p, g, BottomRightPoint, TopLeftPoint, filtered, points, lines, pointsText, linestext)
            Next
            For i = 0 To _list.Count - 1
                If CType(_list(i), PolygonGDI).Selected Then CType(_list(i), PolygonGDI).Draw(transform, focused, p, g, BottomRightPoint, TopLeftPoint, filtered, points, lines, pointsText, linestext)
            Next
        End If
        If focused Then
            ' Both texts start empty here. The overlay is drawn only if at least one polygon's
            ' Draw has left text in them.
            If pointsText <> "" Or linestext <> "" Then
                DrawFocused(transform, points, lines, pointsText, linestext, p, g)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds one label set in three passes: polygon names, then segment lengths, then vertex
    ''' numbers. Later labels come after earlier ones in the returned collection.
    ''' </summary>
    Public Function GetLabels() As LabelsGDI
        Dim labels As LabelsGDI = New LabelsGDI
        Dim label As LabelGDI
        For i As Integer = 0 To _list.Count - 1 'Labeling of polygons' names
            ' Polygons with no points get no name label. For the others, the name is placed at the
            ' CentroidArea reported by the polygon.
            If CType(_list(i), PolygonGDI).Points.Count = 0 Then Continue For
            label = New LabelGDI
            label.Value = CType(_list(i), PolygonGDI).Name
            Dim centroid As PointGDI = CType(_list(i), PolygonGDI).CentroidArea
            label.X = centroid.X
            label.Y = centroid.Y
            label.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
            label.TextColor = Color.Red
            label.Rotation = 0
            label.LabelType = LabelGDI.LabelTypeEnum.PolygonName
            label.Polygon = CType(_list(i), PolygonGDI)
            labels.Add(label)

        Next
        For i As Integer = 0 To _list.Count - 1 'Labeling of segment lengths
            Dim polygon As PolygonGDI = CType(_list(i), PolygonGDI)
            ' Labels each consecutive vertex pair. With fewer than two points the loop does not
            ' run, and the closing segment is handled after the loop.
            For j As Integer = 0 To polygon.Points.Count - 2
                label = New LabelGDI
                Dim point1 As PointGDI = CType(polygon.Points(j), PointGDI)
                Dim point2 As PointGDI = CType(polygon.Points(j + 1), PointGDI)
                ' The Euclidean length is rounded to 2 decimals. For example, (0,0) to (1,1) gives
                ' "1.41 m".
                label.Value = Math.Round(Math.Sqrt((Math.Pow(point1.X - point2.X, 2)) + (Math.Pow(point1.Y - point2.Y, 2))), 2) & " m"
                label.X = (point1.X + point2.X) / 2
                label.Y = (point1.Y + point2.Y) / 2
                ' The midpoint is nudged 0.2 units to one side, depending on the segment's
                ' direction. For (0,0) to (1,1), the midpoint (0.5,0.5) becomes (0.3,0.7).
                ' Segments parallel to an axis match no branch and keep the plain midpoint.
                If point1.X > point2.X And point1.Y > point2.Y Then
                    label.X += 0.2
                    label.Y -= 0.2
                ElseIf point1.X < point2.X And point1.Y > point2.Y Then
                    label.X += 0.2
                    label.Y += 0.2
                ElseIf point1.X < point2.X And point1.Y < point2.Y Then
                    label.X -= 0.2
                    label.Y += 0.2
                ElseIf point1.X > point2.X And point1.Y < point2.Y Then
                    label.X -= 0.2
                    label.Y -= 0.2
                End If
                label.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
                ' The text angle is atan(dx/dy) in degrees plus 90 or 270, with the branch chosen
                ' by the signs of dx and dy. For (0,0) to (1,1): atan(1)=45, and 45+270 gives 315.
                If point2.Y > point1.Y Then
                    If point2.X > point1.X Then
                        label.Rotation = Math.Atan((point2.X - point1.X) / (point2.Y - point1.Y)) * (180 / Math.PI) + 270
                    Else
                        label.Rotation = Math.Atan((point2.X - point1.X) / (point2.Y - point1.Y)) * (180 / Math.PI) + 90
                    End If
                Else
                    If point2.X > point1.X Then
                        label.Rotation = Math.Atan((point2.X - point1.X) / (point2.Y - point1.Y)) * (180 / Math.PI) + 90
                    Else
                        label.Rotation = Math.Atan((point2.X - point1.X) / (point2.Y - point1.Y)) * (180 / Math.PI) + 270
                    End If
                End If
                label.Polygon = CType(_list(i), PolygonGDI)
                label.LabelType = LabelGDI.LabelTypeEnum.DistanceLine
                label.TextColor = Color.Violet
                labels.Add(label)
            Next
            ' Polygons with no points get no closing label here. With exactly one point, this adds a 0 m
            ' label.
            If polygon.Points.Count > 0 Then
            ' Repeats the segment logic for the edge from the last vertex back to the first, which
            ' closes the ring.
            label = New LabelGDI  ' last segment of polygon
            Dim lastpoint1 As PointGDI = CType(polygon.Points(polygon.Points.Count - 1), PointGDI)
            Dim lastpoint2 As PointGDI = CType(polygon.Points(0), PointGDI)
            label.Value = Math.Round(Math.Sqrt((Math.Pow(lastpoint1.X - lastpoint2.X, 2)) + (Math.Pow(lastpoint1.Y - lastpoint2.Y, 2))), 2) & " m"
            label.X = (lastpoint1.X + lastpoint2.X) / 2
            label.Y = (lastpoint1.Y + lastpoint2.Y) / 2
            If lastpoint1.X > lastpoint2.X And lastpoint1.Y > lastpoint2.Y Then
                label.X += 0.2
                label.Y -= 0.2
            ElseIf lastpoint1.X < lastpoint2.X And lastpoint1.Y > lastpoint2.Y Then
                label.X += 0.2
                label.Y += 0.2
            ElseIf lastpoint1.X < lastpoint2.X And lastpoint1.Y < lastpoint2.Y Then
                label.X -= 0.2
                label.Y += 0.2
            ElseIf lastpoint1.X > lastpoint2.X And lastpoint1.Y < lastpoint2.Y Then
                label.X -= 0.2
                label.Y -= 0.2
            End If
            label.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
            If lastpoint2.Y > lastpoint1.Y Then
                If lastpoint2.X > lastpoint1.X Then
                    label.Rotation = Math.Atan((lastpoint2.X - lastpoint1.X) / (lastpoint2.Y - lastpoint1.Y)) * (180 / Math.PI) + 270
                Else
                    label.Rotation = Math.Atan((lastpoint2.X - lastpoint1.X) / (lastpoint2.Y - lastpoint1.Y)) * (180 / Math.PI) + 90
                End If
            Else
                If lastpoint2.X > lastpoint1.X Then
                    label.Rotation = Math.Atan((lastpoint2.X - lastpoint1.X) / (lastpoint2.Y - lastpoint1.Y)) * (180 / Math.PI) + 90
                Else
                    label.Rotation = Math.Atan((lastpoint2.X - lastpoint1.X) / (lastpoint2.Y - lastpoint1.Y)) * (180 / Math.PI) + 270
                End If
            End If
            label.Polygon = CType(_list(i), PolygonGDI)
            label.LabelType = LabelGDI.LabelTypeEnum.DistanceLine
            label.TextColor = Color.Violet
            labels.Add(label)
            End If
        Next
        ' Every vertex is labeled with its No value at its exact coordinates. These labels get no
        ' offset and no rotation.
        For i As Integer = 0 To _list.Count - 1
            Dim polygon As PolygonGDI = CType(_list(i), PolygonGDI)
            For j As Integer = 0 To polygon.Points.Count - 1
                label = New LabelGDI
                Dim point As PointGDI = CType(polygon.Points(j), PointGDI)
                label.Value = point.No
                label.X = point.X
                label.Y = point.Y
                label.FontStyle = New Font(New FontFamily("Arial"), 10, FontStyle.Regular, GraphicsUnit.Point)
                label.Polygon = polygon
                label.LabelType = LabelGDI.LabelTypeEnum.VertexNumber
                label.TextColor = Color.RoyalBlue
                labels.Add(label)
            Next
        Next
        ' The label set gets the bounds from the last CenterOfEntities call, so it uses the same
        ' extent as the polygons.
        labels.BottomRightPoint = BottomRightPoint()
        labels.TopLeftPoint = TopLeftPoint()
        Return labels
    End Function

    ''' <summary>
    ''' Remove, RemoveAt and Clear leave the stored corners unchanged until the next Add or Insert.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        _list.Remove(value)
    End Sub
    Public Overrides Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub
    Public Overrides Sub Clear()
        _list.Clear()
    End Sub
    ''' <summary>
    ''' Reports the size of _list, so the inherited ArrayList storage is never counted.
    ''' </summary>
    Public Overrides ReadOnly Property Count() As Integer
        Get
            Count = _list.Count
        End Get
    End Property

End Class
