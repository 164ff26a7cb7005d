''' <summary>
''' Checks a polygon, given as the ordered point list in Points, for shape errors and builds
''' Romanian messages describing them. SetLines turns the points into a closed ring of Line edges.
''' IsSelfIntersecting tests every pair of edges through Lineintersection, which solves the
''' slope-intercept equations from GetEquation and keeps only hits strictly inside both edges via
''' OverlapPointLine; OverlapCollinear handles edges on a common line. IsSameCoordinate looks for
''' repeated neighbouring points, and IsOutside compares two polygons' bounding boxes from
''' CalculateEnvelope. Points must be set before the checks that read it.
''' </summary>
Public Class GeometryValidation
#Region "Declarare Variabile"
    ''' <summary>
    ''' Ordered vertices; repeating the first point at the end only adds a zero-length closing edge,
    ''' which OverlapPointLine never matches.
    ''' </summary>
    Private _points As PointsGDI
    ''' <summary>
    ''' An empty Name makes the messages label the polygon "Teren".
    ''' </summary>
    Private _name As String
#End Region
#Region "Corp Clasa"
    Public Property Points() As PointsGDI
        Get
            Return _points
        End Get
        Set(ByVal value As PointsGDI)
            _points = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Private Function OverlapPointLine(ByVal p As PointGDI, ByVal line As Line) As Boolean
        ' Every test is strict, except on the axis where a vertical or horizontal segment has no
        ' extent, and the bounds are rounded to 3 decimals, so a point on a segment's endpoint
        ' does not count, nor any point of a zero-length segment. This includes the corner shared
        ' by consecutive edges.
        If ((p.X > Math.Round(Math.Min(line.StartPoint.X, line.EndPoint.X), coorddecimals) And p.X < Math.Round(Math.Max(line.StartPoint.X, line.EndPoint.X), coorddecimals)) Or _
            (line.StartPoint.X = line.EndPoint.X And line.StartPoint.Y <> line.EndPoint.Y And p.X = Math.Round(line.StartPoint.X, coorddecimals))) And _
            ((p.Y > Math.Round(Math.Min(line.StartPoint.Y, line.EndPoint.Y), coorddecimals) And p.Y < Math.Round(Math.Max(line.StartPoint.Y, line.EndPoint.Y), coorddecimals)) Or _
            (line.StartPoint.Y = line.EndPoint.Y And line.StartPoint.X <> line.EndPoint.X And p.Y = Math.Round(line.StartPoint.Y, coorddecimals))) Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Tests the endpoints of l2 against l1, then those of l1 against l2, and reports the first one
    ''' (rounded to coorddecimals) lying strictly inside the other edge. Identical edges, or edges
    ''' meeting only end to end, return False. Example: l1 (0,0)-(4,0), l2 (3,0)-(6,0): l2's start
    ''' (3,0) lies inside l1, so _intpoint becomes (3,0).
    ''' </summary>
    Private Function OverlapCollinear(ByVal l1 As Line, ByVal l2 As Line, ByRef _intpoint As PointGDI) As Boolean
        Dim candidates() As PointGDI = {l2.StartPoint, l2.EndPoint, l1.StartPoint, l1.EndPoint}
        Dim others() As Line = {l1, l1, l2, l2}
        Dim k As Integer
        For k = 0 To 3
            Dim p As New PointGDI("1", Math.Round(candidates(k).X, coorddecimals), Math.Round(candidates(k).Y, coorddecimals))
            If OverlapPointLine(p, others(k)) Then
                _intpoint = p
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' isVertical is only ever set, never cleared, so callers must pass False. For a vertical line,
    ''' slope and intercept are left unchanged. Example: (0,0)-(2,4) gives slope 2, intercept 0.
    ''' </summary>
    Private Sub GetEquation(ByVal line As Line, ByRef slope As Double, ByRef intercept As Double, ByRef isVertical As Boolean)
        If line.StartPoint.X <> line.EndPoint.X Then
            slope = (line.EndPoint.Y - line.StartPoint.Y) / (line.EndPoint.X - line.StartPoint.X)
        Else
            isVertical = True
        End If
        If Not isVertical Then
            intercept = line.StartPoint.Y - (slope * line.StartPoint.X)
        End If
    End Sub

    ''' <summary>
    ''' IsSelfIntersecting reacts only to Intersecting; it treats every other value as no crossing.
    ''' </summary>
    Private Enum IntersectResult
        Parallel
        Coincident
        Not_Interesting
        Intersecting
    End Enum
    Public Class Line
        Private _startpoint As PointGDI
        Private _endpoint As PointGDI
        Public Property StartPoint() As PointGDI
            Get
                Return _startpoint
            End Get
            Set(ByVal value As PointGDI)
                _startpoint = value
            End Set
        End Property
        Public Property EndPoint() As PointGDI
            Get
                Return _endpoint
            End Get
            Set(ByVal value As PointGDI)
                _endpoint = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Intersects the infinite lines through both edges, then returns Intersecting only if that
    ''' point lies strictly inside both segments. Example: (0,0)-(2,2) has slope 1, intercept 0;
    ''' (0,2)-(2,0) has slope -1, intercept 2; intX = (2-0)/(1+1) = 1, intY = -1*1+2 = 1, inside
    ''' both, so Intersecting.
    ''' </summary>
    Private Function Lineintersection(ByVal l1 As Line, ByVal l2 As Line, ByRef _intpoint As PointGDI) As IntersectResult
        Dim intercept1 As Double
        Dim intercept2 As Double
        Dim intX As Double
        Dim intY As Double
        Dim slope1 As Double
        Dim slope2 As Double
        Dim vertical2 As Boolean = False
        Dim vertical1 As Boolean = False
        GetEquation(l1, slope1, intercept1, vertical1)
        GetEquation(l2, slope2, intercept2, vertical2)
        ' Two vertical edges are checked for overlap when they share the same X; a single
        ' vertical edge is intersected at its X.
        If vertical1 And vertical2 Then
            If l1.StartPoint.X = l2.StartPoint.X AndAlso OverlapCollinear(l1, l2, _intpoint) Then
                Return IntersectResult.Intersecting
            End If
            Return IntersectResult.Coincident
        ElseIf vertical1 Or vertical2 Or slope1 <> slope2 Then
            ' With one vertical edge, the crossing lies at its X and Y comes from the other edge's
            ' equation, which is the only one GetEquation filled in.
            If vertical1 Then
                intX = Math.Round(l1.StartPoint.X, coorddecimals)
                intY = Math.Round(slope2 * l1.StartPoint.X + intercept2, coorddecimals)
            ElseIf vertical2 Then
                intX = Math.Round(l2.StartPoint.X, coorddecimals)
                intY = Math.Round(slope1 * l2.StartPoint.X + intercept1, coorddecimals)
            Else
                ' Solves m1*x+b1 = m2*x+b2; this branch has slope1 <> slope2, so the divisor is
                ' never zero.
                intX = Math.Round((intercept2 - intercept1) / (slope1 - slope2), coorddecimals)

                ' Evaluating on the flatter line multiplies the rounding error already in intX by
                ' the smaller slope.
                If Math.Abs(slope1) < Math.Abs(slope2) Then
                    intY = Math.Round(slope1 * intX + intercept1, coorddecimals)
                Else
                    intY = Math.Round(slope2 * intX + intercept2, coorddecimals)
                End If
            End If
            _intpoint = New PointGDI("1", intX, intY)
            If OverlapPointLine(_intpoint, l1) And OverlapPointLine(_intpoint, l2) Then
                Return IntersectResult.Intersecting
            Else
                Return IntersectResult.Not_Interesting
            End If
        Else
            ' Equal slope and intercept put both edges on one line; they count as crossing only
            ' when an endpoint of one lies strictly inside the other.
            If intercept1 = intercept2 Then
                If OverlapCollinear(l1, l2, _intpoint) Then
                    Return IntersectResult.Intersecting
                End If
                Return IntersectResult.Coincident
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Appends one Romanian sentence per crossing pair, naming both edges by point numbers and the
    ''' rounded position. Returns True if any crossing was found, and msg gets all sentences, or an
    ''' empty string. On any exception it returns False and leaves msg as it was.
    ''' </summary>
    Public Function IsSelfIntersecting(ByRef msg As String) As Boolean


        Try
            Dim _ret As Boolean = False
            Dim _lines As ArrayList = SetLines()
            Dim _message As String = ""
            Dim i As Integer
            Dim j As Integer
            Dim current As PointGDI
            ' Each unordered pair is tested once, and an edge is never paired with itself.
            For i = 0 To _lines.Count - 1
                For j = i + 1 To _lines.Count - 1
                    current = New PointGDI()
                    If Lineintersection(_lines(i), _lines(j), current) = IntersectResult.Intersecting Then
                        If Name = "" Then
                            _message += "Poligonul Teren. "
                        Else
                            _message += "Poligonul " & Name & ". "
                        End If
                        _message += "Segmentul de linie format din punctul " & CType(_lines(i), Line).StartPoint.No & " si punctul " & CType(_lines(i), Line).EndPoint.No & _
                                    " se intersecteaza cu segmentul de linie format din punctul " & CType(_lines(j), Line).StartPoint.No & " si punctul " & CType(_lines(j), Line).EndPoint.No & _
                                    " in pozitia x=" & Math.Round(current.X, coorddecimals) & ", y=" & Math.Round(current.Y, coorddecimals) & ". " & vbCrLf
                        _ret = True
                    End If
                Next
            Next
            msg = _message
            Return _ret
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Compares only neighbours i and i+1 with exact equality, so a repeat between the last and
    ''' first point, or between non-adjacent points, is not reported. Example: A(1,1), B(1,1),
    ''' C(2,2) reports A and B. Exceptions give False and leave msg unchanged.
    ''' </summary>
    Public Function IsSameCoordinate(ByRef msg As String) As Boolean
        Try
            Dim _ret As Boolean = False
            Dim _message As String = ""
            Dim i As Integer
            For i = 0 To _points.Count - 2
                If _points(i).X = _points(i + 1).X And _points(i).Y = _points(i + 1).Y Then
                    If Name = "" Then
                        _message += "Poligonul Teren. "
                    Else
                        _message += "Poligonul " & Name & ". "
                    End If
                    _message += "Punctul " & _points(i).No & " si punctul " & _points(i + 1).No & " au aceleasi coordonate. "
                    _ret = True
                End If
            Next
            msg = _message
            Return _ret
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Verificare dacã un polygon child se aflã in exterior source
    ''' </summary>
    ''' <param name="source"> First polygon to test</param>
    ''' <param name="child"> Second polygon to test</param>
    ''' <returns>True = child iese din anvelopa lui source - False = child nu iese din anvelopa lui source</returns>
    Public Function IsOutside(ByRef msg As String, ByVal source As PolygonGDI, ByVal child As PolygonGDI) As Boolean
        Try
            If source.Points.Count = 0 Then
                Return False
            End If
            If child.Points.Count = 0 Then
                Return False
            End If
            Dim minx1 As Double, miny1 As Double, minx2 As Double, miny2 As Double
            Dim maxx1 As Double, maxy1 As Double, maxx2 As Double, maxy2 As Double
            ' CalculateEnvelope fills min X, max Y, max X, min Y in that order, hence the
            ' arguments are passed as min, max, max, min.
            CalculateEnvelope(source.Points, minx1, maxy1, maxx1, miny1)
            CalculateEnvelope(child.Points, minx2, maxy2, maxx2, miny2)
            If minx2 < minx1 Then
                Return True
            End If
            If maxx2 > maxx1 Then
                Return True
            End If
            If miny2 < miny1 Then
                Return True
            End If
            If maxy2 > maxy1 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Seeds all four bounds from points(0), so callers must rule out an empty list first, as
    ''' IsOutside does. Results: x1 min X, y1 max Y, x2 max X, y2 min Y.
    ''' </summary>
    Public Sub CalculateEnvelope(ByVal points As PointsGDI, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
        x1 = points(0).X
        x2 = points(0).X
        y1 = points(0).Y
        y2 = points(0).Y
        Dim i As Integer
        For i = 0 To points.Count - 1
            If (x1 > points(i).X) Then x1 = points(i).X
            If (x2 < points(i).X) Then x2 = points(i).X
            If (y1 < points(i).Y) Then y1 = points(i).Y
            If (y2 > points(i).Y) Then y2 = points(i).Y
        Next
    End Sub

    ''' <summary>
    ''' Builds n edges from n points: each point to the next, then last back to first; a single
    ''' point yields one zero-length edge.
    ''' </summary>
    Public Function SetLines() As ArrayList
        Dim _lines As New ArrayList
        Dim _line As Line
        Dim i As Integer
        For i = 0 To _points.Count - 2
            _line = New Line
            _line.StartPoint = _points(i)
            _line.EndPoint = _points(i + 1)
            _lines.Add(_line)
        Next
        _line = New Line
        _line.StartPoint = _points(_points.Count - 1)
        _line.EndPoint = _points(0)
        _lines.Add(_line)
        Return _lines
    End Function
#End Region
End Class
