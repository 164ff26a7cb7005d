' Checks polygon geometry with NetTopologySuite and turns each problem found into an ErrorGDI for
' display. createNTSGeometryfromXML builds a closed polygon from point rows selected by an entity
' id, and the public checks take such polygons. IsSelfIntersectPolygon marks a validity error with
' a circle at its location. IsNotContainedBy and Overlap intersect two polygons and outline the
' problem area in red. A check that finds nothing to report returns the function's default value.
Imports NetTopologySuite
Imports NetTopologySuite.Geometries
Imports System.Data.OleDb

Public Class clsTopology 
    ''' <summary>
    ''' Returns the part of p1 not covered by p2, as whatever geometry type the overlay yields.
    ''' </summary>
    Private Shared Function CheckDifferencePolygonsNTS(ByVal p1 As NetTopologySuite.Geometries.Polygon, ByVal p2 As NetTopologySuite.Geometries.Polygon) As NetTopologySuite.Geometries.Geometry
        Return NetTopologySuite.Operation.Overlay.OverlayOp.Overlay(p1, p2, NetTopologySuite.Operation.Overlay.SpatialFunction.Difference)
    End Function

    ''' <summary>
    ''' The result may be a Polygon, a multi-part or mixed collection, a line or point where the
    ''' inputs only touch, or an empty geometry; the callers branch on which one it is.
    ''' </summary>
    Private Shared Function CheckIntersectPolygonsNTS(ByVal p1 As NetTopologySuite.Geometries.Polygon, ByVal p2 As NetTopologySuite.Geometries.Polygon) As NetTopologySuite.Geometries.Geometry
        Return NetTopologySuite.Operation.Overlay.OverlayOp.Overlay(p1, p2, NetTopologySuite.Operation.Overlay.SpatialFunction.Intersection)
    End Function

    ''' <summary> Verifica auto intersectia unui poligon.</summary>
    Public Shared Function CheckSelfIntersectPolygonNTS(ByVal pGeometry As NetTopologySuite.Geometries.Geometry, ByRef message As String, ByRef coord As NetTopologySuite.Geometries.Coordinate) As Boolean
        ' IsValidOp reports the first validity problem of any kind, such as a ring crossing
        ' itself. Its coordinate is rounded to coorddecimals for both message and coord, and both
        ' are left untouched when the geometry is valid.
        Dim validOp As New NetTopologySuite.Operation.Valid.IsValidOp(pGeometry)
        Dim err As NetTopologySuite.Operation.Valid.TopologyValidationError = validOp.ValidationError
        If Not (err Is Nothing) Then
            message = " se intersecteaza cu el insusi in punctul " & Math.Round(validOp.ValidationError.Coordinate.X, coorddecimals) & " ," & Math.Round(validOp.ValidationError.Coordinate.Y, coorddecimals)
            coord = New NetTopologySuite.Geometries.CoordinateZ(Math.Round(validOp.ValidationError.Coordinate.X, coorddecimals), Math.Round(validOp.ValidationError.Coordinate.Y, coorddecimals), 0.0)
            Return False
        End If
        Return True
    End Function

    Public Shared Function createNTSGeometryfromXML(ByVal entityid As Integer, ByVal immtype As Integer) As NetTopologySuite.Geometries.Polygon
        Dim geomList As New NetTopologySuite.Geometries.CoordinateList()
        Dim rows() As DataRow
        If immtype = 0 Then
            ' Rows are ordered by POINTID, and that order becomes the ring's vertex order. immtype
            ' 0 selects by IMMOVABLEID and any other value by BUILDINGID.
            rows = _cpfile.Points.Select("IMMOVABLEID=" & entityid, "POINTID")
        Else
            rows = _cpfile.Points.Select("BUILDINGID=" & entityid, "POINTID")
        End If
        If rows.Length = 0 Then Return Nothing
        For i As Integer = 0 To rows.Length - 1
            Dim coord As New NetTopologySuite.Geometries.CoordinateZ(Math.Round(CType(rows(i), CPXML.PointsRow).X, coorddecimals), Math.Round(CType(rows(i), CPXML.PointsRow).Y, coorddecimals), 0.0)
            ' True keeps repeated consecutive points instead of dropping them.
            geomList.Add(coord, True)
        Next
        ' The first point is appended again to close the ring. With only one or two rows the ring
        ' has fewer than four coordinates, which LinearRing rejects.
        geomList.Add(New NetTopologySuite.Geometries.CoordinateZ(Math.Round(CType(rows(0), CPXML.PointsRow).X, coorddecimals), Math.Round(CType(rows(0), CPXML.PointsRow).Y, coorddecimals), 0.0))

        Dim ring As New NetTopologySuite.Geometries.LinearRing(geomList.ToCoordinateArray)
        Dim polygon As New NetTopologySuite.Geometries.Polygon(ring)
        Dim simplifier As NetTopologySuite.Simplify.DouglasPeuckerSimplifier = New NetTopologySuite.Simplify.DouglasPeuckerSimplifier(polygon)
        simplifier.DistanceTolerance = 0
        simplifier.GetResultGeometry()
        Return polygon
    End Function

    ''' <summary>Verifica daca un poligon a intrat in autointersectie dupa simplificare </summary>
    ''' <param name="polygon">primul obiect de tip poligon</param>
    ''' <param name="p1text">nume obiect 1</param>
    Public Shared Function IsSelfIntersectPolygon(ByVal polygon As NetTopologySuite.Geometries.Polygon, ByVal p1text As String) As ErrorGDI
        Dim message As String = ""
        Dim coord As NetTopologySuite.Geometries.Coordinate = Nothing
        If CheckSelfIntersectPolygonNTS(polygon, message, coord) = False Then
            Dim e As New ErrorGDI
            e.X = coord.X
            e.Y = coord.Y
            e.Value = p1text & message
            e.Symbol = ErrorGDI.ErrorSymbol.Circle
            e.SymbolSize = 15
            Return e
        End If

    End Function

    Public Shared Function IsNotContainedBy(ByVal container As NetTopologySuite.Geometries.Polygon, ByVal p1text As String, ByVal child As NetTopologySuite.Geometries.Polygon, ByVal p2text As String) As ErrorGDI
        ' If either polygon is invalid, nothing is reported.
        If Not child.IsValid Or Not container.IsValid Then Exit Function
        Dim result As NetTopologySuite.Geometries.Geometry = CheckIntersectPolygonsNTS(child, container)
        ' Multi-part or empty intersection results, and a shared part smaller than the child, are
        ' examined here.
        If TypeOf (result) Is NetTopologySuite.Geometries.GeometryCollection OrElse result.IsEmpty OrElse result.Area < child.Area Then
            'Din motive tehnice nu pot elimina aceste puncte in metoda de export 
            Dim poly As NetTopologySuite.Geometries.Polygon = child.Copy
            ' poly is a copy, so this rounding (for example 312.46 becomes 312.5) leaves the
            ' caller's coordinates as they are.
            For Each coord As NetTopologySuite.Geometries.Coordinate In poly.Coordinates
                coord.X = Math.Round(coord.X, 1)
                coord.Y = Math.Round(coord.Y, 1)
            Next
            ' The child's area less the shared area is outside its container: all of it when the
            ' child at most touches the container. At least 0.01 mp outside is reported.
            If Math.Round(child.Area - result.Area, 2) > 0 Then
                ' For example, a child of 250.30 mp that shares 248.10 mp reports 2.2 mp. A
                ' difference of 0.004 rounds to zero and is not reported.
                Dim pgdi As New PolygonGDI
                Dim punct As PointGDI
                Dim i As Integer = 100
                pgdi.Name = ""
                pgdi.PointColor = Brushes.Red
                pgdi.LineColor = Color.Red
                pgdi.LineWidth = 3
                pgdi.PointDiameter = 5
                For Each coord As NetTopologySuite.Geometries.Coordinate In poly.Coordinates
                    ' Points are numbered from 100 in ring order, and the closing coordinate
                    ' repeats the first one, so a four-corner child yields points 100 to 104.
                    punct = New PointGDI(i, Math.Round(coord.X, coorddecimals), Math.Round(coord.Y, coorddecimals))
                    pgdi.Points.Add(punct)
                    i = i + 1
                Next
                Dim e As New ErrorGDI
                e.Symbol = ErrorGDI.ErrorSymbol.Polygon
                e.Polygon = pgdi
                ' The reported figure is the unrounded child area less the shared area, rounded to
                ' two decimals.
                e.Value = "Geometria " & p2text & " este in afara " & p1text & " cu " & Math.Round(child.Area - result.Area, 2) & "mp"
                Return e
            End If
        End If
    End Function

    ''' <summary>
    ''' Reports two polygons whose intersection is a single Polygon larger than 1 mp after its
    ''' vertices are rounded to one decimal. An overlap split into parts, contact along an edge or
    ''' at a point, or an invalid input returns the default value.
    ''' </summary>
    Public Shared Function Overlap(ByVal firstpolygon As NetTopologySuite.Geometries.Polygon, ByVal p1text As String, ByVal secondpolygon As NetTopologySuite.Geometries.Polygon, ByVal p2text As String) As ErrorGDI
        If Not firstpolygon.IsValid Or Not secondpolygon.IsValid Then Exit Function
        Dim result As NetTopologySuite.Geometries.Geometry = CheckIntersectPolygonsNTS(firstpolygon, secondpolygon)
        If TypeOf (result) Is NetTopologySuite.Geometries.Polygon Then
            'Din motive tehnice nu pot elimina aceste puncte in metoda de export 
            Dim poly As NetTopologySuite.Geometries.Polygon = result.Copy
            For Each coord As NetTopologySuite.Geometries.Coordinate In poly.Coordinates
                coord.X = Math.Round(coord.X, 1)
                coord.Y = Math.Round(coord.Y, 1)
            Next
            ' The threshold is tested on the rounded copy: an overlap of 0.8 mp is ignored, while
            ' one of 3.25 mp is reported.
            If poly.Area > 1 Then
                Dim pgdi As New PolygonGDI
                Dim punct As PointGDI
                Dim i As Integer = 100
                pgdi.Name = ""
                pgdi.PointColor = Brushes.Red
                pgdi.LineColor = Color.Red
                pgdi.LineWidth = 3
                pgdi.PointDiameter = 5
                ' The outline is drawn from the unrounded result, and the message uses
                ' result.Area, so both can differ slightly from the rounded copy tested above.
                For Each coord As NetTopologySuite.Geometries.Coordinate In result.Coordinates
                    punct = New PointGDI(i, Math.Round(coord.X, coorddecimals), Math.Round(coord.Y, coorddecimals))
                    pgdi.Points.Add(punct)
                    i = i + 1
                Next
                Dim e As New ErrorGDI
                e.Symbol = ErrorGDI.ErrorSymbol.Polygon
                e.Polygon = pgdi
                e.Value = "Geometria " & p2text & " se suprapune " & vbCrLf & "  cu geometria " & p1text & " cu " & Math.Round(result.Area, 2) & "mp"
                Return e
            End If
        End If
    End Function
End Class
