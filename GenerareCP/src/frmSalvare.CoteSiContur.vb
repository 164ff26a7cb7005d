' Validation helpers for the save form that check the loaded cadastral data in _cpfile before it
' is saved. The first group reads the Building, Land, Parcel and IU tables and returns a string
' array: slot 0 holds "true" or "false", and any later slots identify the offending rows. The
' geometry checks report each problem through adaugaEroare and return a Boolean.
' validareSelfIntersecting2 builds NetTopologySuite polygons from the Points table through
' clsTopology. validareSelfIntersecting and validareSameCoordinates instead search the polygons
' drawn on the owner form's map, so the form's Owner must be a frmMain. CheckIntersectLineNTS is a
' shared segment test that rounds its inputs to coorddecimals.
Partial Public Class frmSalvare
    Inherits Form

    ''' <summary>
    ''' strCamp names the Building column that must be filled. The result has "true" or "false" in
    ''' rezultat(0), followed by LANDID and building-label pairs. An empty Building table returns
    ''' "true".
    ''' </summary>
    Private Function validareTextCladiri(ByVal strCamp As Object) As String()
        Dim rezultat(0) As String
        rezultat(0) = "true"

        'validez corespondenta intre text cladiri si constructii
        If _cpfile.Building.Rows.Count <= 0 Then
            Return rezultat
        End If
        For Each row As System.Data.DataRow In _cpfile.Building
            If IsDBNull(row(strCamp)) Then
                ' Each missing value grows the array by two slots. A length of 1 becomes 3 and the
                ' pair goes in slots 1 and 2; the next miss makes it 5. Assigning row("LANDID") to
                ' a String slot relies on implicit conversion.
                ReDim Preserve rezultat(rezultat.Length + 1)
                rezultat(0) = "false"
                rezultat(rezultat.Length - 2) = row("LANDID")
                rezultat(rezultat.Length - 1) = "C" & row("BUILDNO").ToString
            End If
        Next
        Return rezultat
    End Function

    ''' <summary>
    ''' Checks each Land row's area column for DBNull. strEntitate selects the column: "teren"
    ''' checks PARCELLEGALAREA and "cladire" checks BUILDINGLEGALAREA. Any other value matches no
    ''' Case, so the result stays {"true"}. Unlike the other checks, each hit adds a single LANDID,
    ''' not a pair.
    ''' </summary>
    Private Function validareSupActe(ByVal strEntitate As Object) As String()
        Dim rezultat(0) As String
        rezultat(0) = "true"

        For Each row As System.Data.DataRow In _cpfile.Land
            Select Case strEntitate
                Case "teren"
                    If IsDBNull(row("PARCELLEGALAREA")) Then
                        ' ReDim to the current Length adds exactly one slot: a length of 1 becomes
                        ' 2, and the LANDID goes in slot 1.
                        ReDim Preserve rezultat(rezultat.Length)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 1) = row("LANDID")
                    End If
                Case "cladire"
                    ' With no buildings this returns on the first Land row, before anything has
                    ' been added, so the caller gets {"true"}. An empty Land table also returns
                    ' {"true"}, because the loop never runs.
                    If _cpfile.Building.Rows.Count <= 0 Then Return rezultat
                    If IsDBNull(row("BUILDINGLEGALAREA")) Then
                        ReDim Preserve rezultat(rezultat.Length)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 1) = row("LANDID")
                    End If
            End Select
        Next

        Return rezultat
    End Function

    ''' <summary>
    ''' Flags every Parcel row whose TAXVALUE is DBNull and appends a LANDID and PARCELNO pair for
    ''' each. An empty Parcel table yields {"true"}.
    ''' </summary>
    Private Function validareValImpozit() As String()
        Dim rezultat(0) As String
        rezultat(0) = "true"
        For Each row As System.Data.DataRow In _cpfile.Parcel
            If IsDBNull(row("TAXVALUE")) Then
                ReDim Preserve rezultat(rezultat.Length + 1)
                rezultat(0) = "false"
                rezultat(rezultat.Length - 2) = row("LANDID")
                rezultat(rezultat.Length - 1) = row("PARCELNO").ToString
            End If
        Next
        Return rezultat
    End Function

    ''' <summary>
    ''' Validates the two fraction fields of each IU row, LANDINDIVISIONAREA and then
    ''' COMMONPARTSAREA, and checks both independently. A single row can therefore add up to two
    ''' APNO and message pairs.
    ''' </summary>
    Private Function validareCoteIU() As String()
        Dim rezultat(0) As String
        rezultat(0) = "true"
        ' The result keeps the flag in rezultat(0), followed by APNO and message pairs.
        Dim valoare As String()
        For Each rowIU As CPXML.IURow In _cpfile.IU
            ' A null or empty string skips the check entirely; a non-zero Length converts to True
            ' in the condition.
            If Not rowIU.IsLANDINDIVISIONAREANull AndAlso rowIU.LANDINDIVISIONAREA.Length Then
                ' Split on "/" gives one part for "12", two for "1/2" and three for "1/2/3". This
                ' maps onto the missing-slash, valid and too-many-slashes branches.
                If rowIU.LANDINDIVISIONAREA.Split("/").Length = 1 Then
                    ReDim Preserve rezultat(rezultat.Length + 1)
                    rezultat(0) = "false"
                    rezultat(rezultat.Length - 2) = rowIU.APNO
                    rezultat(rezultat.Length - 1) = "Cota de teren indiviza trebuie sa contina cel putin un caracter '/'."
                ElseIf rowIU.LANDINDIVISIONAREA.Split("/").Length > 2 Then
                    ReDim Preserve rezultat(rezultat.Length + 1)
                    rezultat(0) = "false"
                    rezultat(rezultat.Length - 2) = rowIU.APNO
                    rezultat(rezultat.Length - 1) = "Cota de teren indiviza trebuie sa contina un singur caracter '/'."
                Else
                    ' IsNumeric tests each side in the current culture, so an empty side such as
                    ' in "/5" or "5/" is rejected here as non-numeric.
                    If Not IsNumeric(rowIU.LANDINDIVISIONAREA.Split("/")(0)) Then
                        ReDim Preserve rezultat(rezultat.Length + 1)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 2) = rowIU.APNO
                        rezultat(rezultat.Length - 1) = "Numaratorul nu este o valoare numerica."
                    ElseIf Not IsNumeric(rowIU.LANDINDIVISIONAREA.Split("/")(1)) Then
                        ReDim Preserve rezultat(rezultat.Length + 1)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 2) = rowIU.APNO
                        rezultat(rezultat.Length - 1) = "Numitorul nu este o valoare numerica."
                    Else
                        valoare = rowIU.LANDINDIVISIONAREA.Split("/")
                        ' CDbl minus CInt is non-zero only when a side has a fractional part, for
                        ' example 2.5 - 2 = 0.5. "4.0/10" gives 4 - 4 = 0 on the left and 0 on the
                        ' right, so it skips this block and is accepted even though it was typed
                        ' with a decimal.
                        If CDbl(valoare(0)) - CInt(valoare(0)) <> 0 Or CDbl(valoare(1)) - CInt(valoare(1)) <> 0 Then
                            Dim cifreDupaVirguala1 As Integer = 0
                            If InStr(valoare(0), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) > 0 Then
                                ' InStr is 1-based, so Length minus the position of the first
                                ' decimal separator is the count of digits after it: "12.50" has
                                ' length 5 and "." at 3, giving 2.
                                cifreDupaVirguala1 = valoare(0).Length - InStr(valoare(0), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                            End If
                            Dim cifreDupaVirguala2 As Integer = 0
                            If InStr(valoare(1), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) > 0 Then
                                cifreDupaVirguala2 = valoare(1).Length - InStr(valoare(1), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                            End If
                            ' Counting the digits after the decimal separator is what turns the
                            ' non-zero difference into an error. The separator comes from the
                            ' current culture's NumberDecimalSeparator.
                            If cifreDupaVirguala1 > 0 Or cifreDupaVirguala2 > 0 Then
                                ReDim Preserve rezultat(rezultat.Length + 1)
                                rezultat(0) = "false"
                                rezultat(rezultat.Length - 2) = rowIU.APNO
                                rezultat(rezultat.Length - 1) = "Cota de teren indiviza contine valori zecimale"
                            End If
                        End If
                    End If
                End If
            End If
            ' Runs the same four-stage check as above on COMMONPARTSAREA: slash count, numerator,
            ' denominator, then decimals. It differs only in the message texts.
            If Not rowIU.IsCOMMONPARTSAREANull AndAlso rowIU.COMMONPARTSAREA.Length Then
                If rowIU.COMMONPARTSAREA.Split("/").Length = 1 Then
                    ReDim Preserve rezultat(rezultat.Length + 1)
                    rezultat(0) = "false"
                    rezultat(rezultat.Length - 2) = rowIU.APNO
                    rezultat(rezultat.Length - 1) = "Cota parti comune trebuie sa contina cel putin un caracter '/'."
                ElseIf rowIU.COMMONPARTSAREA.Split("/").Length > 2 Then
                    ReDim Preserve rezultat(rezultat.Length + 1)
                    rezultat(0) = "false"
                    rezultat(rezultat.Length - 2) = rowIU.APNO
                    rezultat(rezultat.Length - 1) = "Cota parti comune trebuie sa contina un singur caracter '/'."
                Else
                    If Not IsNumeric(rowIU.COMMONPARTSAREA.Split("/")(0)) Then
                        ReDim Preserve rezultat(rezultat.Length + 1)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 2) = rowIU.APNO
                        rezultat(rezultat.Length - 1) = "Numaratorul nu este o valoare numerica."
                    ElseIf Not IsNumeric(rowIU.COMMONPARTSAREA.Split("/")(1)) Then
                        ReDim Preserve rezultat(rezultat.Length + 1)
                        rezultat(0) = "false"
                        rezultat(rezultat.Length - 2) = rowIU.APNO
                        rezultat(rezultat.Length - 1) = "Numitorul nu este o valoare numerica."
                    Else
                        valoare = rowIU.COMMONPARTSAREA.Split("/")
                        If CDbl(valoare(0)) - CInt(valoare(0)) <> 0 Or CDbl(valoare(1)) - CInt(valoare(1)) <> 0 Then
                            Dim cifreDupaVirguala1 As Integer = 0
                            If InStr(valoare(0), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) > 0 Then
                                cifreDupaVirguala1 = valoare(0).Length - InStr(valoare(0), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                            End If
                            Dim cifreDupaVirguala2 As Integer = 0
                            If InStr(valoare(1), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) > 0 Then
                                cifreDupaVirguala2 = valoare(1).Length - InStr(valoare(1), System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                            End If
                            If cifreDupaVirguala1 > 0 Or cifreDupaVirguala2 > 0 Then
                                ReDim Preserve rezultat(rezultat.Length + 1)
                                rezultat(0) = "false"
                                rezultat(rezultat.Length - 2) = rowIU.APNO
                                rezultat(rezultat.Length - 1) = "Cota parti comune introdusa de dvs contine valori zecimale."
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Return rezultat
    End Function

    ''' <summary>
    ''' Returns True when the two segments do not meet. When they do, it returns False and fills
    ''' message and coord through ByRef; otherwise message and coord are left as the caller passed
    ''' them.
    ''' </summary>
    Public Shared Function CheckIntersectLineNTS(ByVal l1x1 As Double, ByVal l1y1 As Double, ByVal l1x2 As Double, ByVal l1y2 As Double, ByVal l2x1 As Double, ByVal l2y1 As Double, ByVal l2x2 As Double, ByVal l2y2 As Double, ByRef message As String, ByRef coord As NetTopologySuite.Geometries.Coordinate) As Boolean
        Dim li As New NetTopologySuite.Algorithm.RobustLineIntersector

        ' All endpoints are rounded to coorddecimals with Z fixed at 0. Segments that meet only
        ' after rounding are therefore reported as intersecting.
        Dim l1P1 As New NetTopologySuite.Geometries.CoordinateZ(Math.Round(l1x1, coorddecimals), Math.Round(l1y1, coorddecimals), 0)
        Dim l1P2 As New NetTopologySuite.Geometries.CoordinateZ(Math.Round(l1x2, coorddecimals), Math.Round(l1y2, coorddecimals), 0)
        Dim l2P1 As New NetTopologySuite.Geometries.CoordinateZ(Math.Round(l2x1, coorddecimals), Math.Round(l2y1, coorddecimals), 0)
        Dim l2P2 As New NetTopologySuite.Geometries.CoordinateZ(Math.Round(l2x2, coorddecimals), Math.Round(l2y2, coorddecimals), 0)

        ' RobustLineIntersector counts a shared endpoint as an intersection. For collinear
        ' overlapping segments it finds two points, and only the first one, index 0, is reported
        ' below.
        li.ComputeIntersection(l1P1, l1P2, l2P1, l2P2)

        If li.HasIntersection Then
            ' The reported point is rounded to coorddecimals again, so message and coord agree
            ' with the rounded input precision.
            message = " se intersecteaza in punctul " & Math.Round(li.GetIntersection(0).CoordinateValue.X, coorddecimals) & " ," & Math.Round(li.GetIntersection(0).CoordinateValue.Y, coorddecimals)
            coord = New NetTopologySuite.Geometries.CoordinateZ(Math.Round(li.GetIntersection(0).CoordinateValue.X, coorddecimals), Math.Round(li.GetIntersection(0).CoordinateValue.Y, coorddecimals), 0)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Checks every Land row's polygon, and each of its buildings, for self-intersection, using
    ''' geometry rebuilt from the Points table. booReturn starts True and only changes when
    ''' adaugaEroare is called, taking that call's return value.
    ''' </summary>
    Private Function validareSelfIntersecting2() As Boolean
        Dim booReturn As Boolean = True
        For j = 0 To _cpfile.Land.Rows.Count - 1
            'daca exista terenul in shape
            If _cpfile.Points.Select("IMMOVABLEID=" & _cpfile.Land(j).LANDID).Length >= 3 Then
                Dim errmsg As String = ""
                Dim geomTeren As NetTopologySuite.Geometries.Polygon = clsTopology.createNTSGeometryfromXML(_cpfile.Land(j).LANDID, 0)
                Dim intersectCoord As NetTopologySuite.Geometries.Coordinate = Nothing
                If Not clsTopology.CheckSelfIntersectPolygonNTS(geomTeren, errmsg, intersectCoord) Then
                    If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                        ' booReturn holds the result of the latest adaugaEroare call, which is
                        ' always True. The user sees j + 1, the 1-based position in the Land
                        ' table, not the LANDID.
                        booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - nou. Poligonul Teren" & errmsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - nou. ")
                    Else
                        booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - vechi. " & " Poligonul Teren" & errmsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - vechi. ")
                    End If
                End If
            End If

            'contructiile - forma curenta
            Dim builds As System.Data.DataRow() = _cpfile.Building.Select("LANDID=" & _cpfile.Land(j).LANDID, "BUILDNO")
            For i As Integer = 0 To builds.Length - 1
                'daca exista constructia in shape
                If _cpfile.Points.Select("BUILDINGID=" & builds(i)("BUILDINGID")).Length >= 3 Then
                    Dim errmsg As String = ""
                    ' The building row's BUILDINGID is passed to
                    ' clsTopology.createNTSGeometryfromXML, which builds the polygon from the
                    ' Points rows for that ID.
                    Dim geomCladire As NetTopologySuite.Geometries.Polygon = clsTopology.createNTSGeometryfromXML(builds(i)("BUILDINGID"), 1)
                    Dim intersectCoord As NetTopologySuite.Geometries.Coordinate = Nothing
                    If Not clsTopology.CheckSelfIntersectPolygonNTS(geomCladire, errmsg, intersectCoord) Then
                        ' The new or old label comes from the parent Land row's ISNEW, not from
                        ' the building.
                        If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                            booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - nou. Poligonul constructiei C" & builds(i)("BUILDNO").ToString & errmsg, "Corectati coordonatele constructiei.")
                        Else
                            booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - vechi. Poligonul constructiei C" & builds(i)("BUILDNO").ToString & errmsg, "Corectati coordonatele constructiei.")
                        End If
                    End If
                End If
            Next
        Next
        Return booReturn
    End Function
    ''' <summary>
    ''' Performs the same self-intersection check as validareSelfIntersecting2, but on the polygons
    ''' currently drawn in the owner frmMain's VIEWMAP.Elements. A land or building without a drawn
    ''' polygon is silently skipped.
    ''' </summary>
    Private Function validareSelfIntersecting() As Boolean
        Dim errMsg As String

        Dim booReturn As Boolean = True
        Dim _polys As PolygonsGDI = CType(Me.Owner, frmMain).VIEWMAP.Elements
        For j = 0 To _cpfile.Land.Rows.Count - 1
            Dim geom As New GeometryValidation

            Dim siPoly As PolygonGDI = Nothing
            'caut conturul in PolygonsGDI
            For it As Integer = 0 To _polys.Count - 1
                If CType(_polys(it), PolygonGDI).ID = DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).LANDID And CType(_polys(it), PolygonGDI).Type = PolygonType.Teren Then
                    siPoly = CType(_polys(it), PolygonGDI)
                    Exit For
                Else
                    siPoly = Nothing
                End If
            Next
            ' GeometryValidation.IsSelfIntersecting returns True on a problem and writes its
            ' description into errMsg. That description is appended to the message about the
            ' 1-based immovable position.
            If Not siPoly Is Nothing Then
                errMsg = ""
                'validez contur
                geom.Points = siPoly.Points
                geom.Name = siPoly.Name

                If geom.IsSelfIntersecting(errMsg) Then
                    If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                        booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - nou. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - nou. ")
                    Else
                        booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - vechi. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - vechi. ")
                    End If
                End If
            End If

            'validari self intersect for buildings
            'forma curentă
            Dim _dtBuilds As DataTable = _cpfile.Building.Copy
            ' Filtering and sorting a Copy keeps the shared Building table's DefaultView unchanged
            ' for other code that uses it.
            _dtBuilds.DefaultView.RowFilter = "LANDID=" & DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).LANDID
            _dtBuilds.DefaultView.Sort = "BUILDNO"
            ' Each building is matched to a drawn polygon by BUILDINGID and the Cladire type. The
            ' inner search resets siPoly on every miss, so a polygon found for an earlier building
            ' is never reused.
            For i As Integer = 0 To _dtBuilds.DefaultView.Count - 1
                Dim idCladire As Integer = _dtBuilds.DefaultView(i)("BUILDINGID")
                'caut conturul in PolygonsGDI
                For it As Integer = 0 To _polys.Count - 1
                    If CType(_polys(it), PolygonGDI).ID = idCladire And CType(_polys(it), PolygonGDI).Type = PolygonType.Cladire Then
                        siPoly = CType(_polys(it), PolygonGDI)
                        Exit For
                    Else
                        siPoly = Nothing
                    End If
                Next
                If Not siPoly Is Nothing Then
                    errMsg = ""
                    'validez contur
                    geom = New GeometryValidation
                    geom.Points = siPoly.Points
                    geom.Name = siPoly.Name

                    If geom.IsSelfIntersecting(errMsg) Then
                        If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                            booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - nou. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - nou. ")
                        Else
                            booReturn = adaugaEroare("Eroare", 0, "Imobilul " & j + 1 & " - vechi. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - vechi. ")
                        End If
                    End If
                End If
            Next
        Next
        Return booReturn
    End Function

    ''' <summary>
    ''' Mirrors validareSelfIntersecting, walking the same land-then-buildings order over the drawn
    ''' map polygons, but runs GeometryValidation.IsSameCoordinate instead. It passes 1 rather than
    ''' 0 as adaugaEroare's second argument.
    ''' </summary>
    Private Function validareSameCoordinates() As Boolean
        Dim errMsg As String

        Dim booReturn As Boolean = True
        ' This needs Me.Owner to be a frmMain, because the CType fails for any other owner.
        Dim _polys As PolygonsGDI = CType(Me.Owner, frmMain).VIEWMAP.Elements
        For j = 0 To _cpfile.Land.Rows.Count - 1
            Dim geom As New GeometryValidation

            Dim siPoly As PolygonGDI = Nothing
            'caut conturul in PolygonsGDI
            For it As Integer = 0 To _polys.Count - 1
                If CType(_polys(it), PolygonGDI).ID = DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).LANDID And CType(_polys(it), PolygonGDI).Type = PolygonType.Teren Then
                    siPoly = CType(_polys(it), PolygonGDI)
                    Exit For
                Else
                    siPoly = Nothing
                End If
            Next
            If Not siPoly Is Nothing Then
                errMsg = ""
                'validez contur
                geom.Points = siPoly.Points
                geom.Name = siPoly.Name
                ' IsSameCoordinate reports through its return value and fills errMsg with the
                ' details. errMsg is reset to "" before each polygon so that messages do not carry
                ' over.
                If geom.IsSameCoordinate(errMsg) Then
                    If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                        booReturn = adaugaEroare("Eroare", 1, "Imobilul " & j + 1 & " - nou. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - nou. ")
                    Else
                        booReturn = adaugaEroare("Eroare", 1, "Imobilul " & j + 1 & " - vechi. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - vechi. ")
                    End If
                End If
            End If

            'building forma curentă
            Dim _dtBuilds As DataTable = _cpfile.Building.Copy
            _dtBuilds.DefaultView.RowFilter = "LANDID=" & DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).LANDID
            _dtBuilds.DefaultView.Sort = "BUILDNO"
            For i As Integer = 0 To _dtBuilds.DefaultView.Count - 1
                Dim idCladire As Integer = _dtBuilds.DefaultView(i)("BUILDINGID")
                'caut conturul in PolygonsGDI
                For it As Integer = 0 To _polys.Count - 1
                    If CType(_polys(it), PolygonGDI).ID = idCladire And CType(_polys(it), PolygonGDI).Type = PolygonType.Cladire Then
                        siPoly = CType(_polys(it), PolygonGDI)
                        Exit For
                    Else
                        siPoly = Nothing
                    End If
                Next
                ' geom is recreated for each building, so points from the land polygon or from an
                ' earlier building are not mixed into this check.
                If Not siPoly Is Nothing Then
                    errMsg = ""
                    'validez contur
                    geom = New GeometryValidation
                    geom.Points = siPoly.Points
                    geom.Name = siPoly.Name

                    If geom.IsSameCoordinate(errMsg) Then
                        If DirectCast(_cpfile.Land.Rows(j), CPXML.LandRow).ISNEW Then
                            booReturn = adaugaEroare("Eroare", 1, "Imobilul " & j + 1 & " - nou. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - nou. ")
                        Else
                            booReturn = adaugaEroare("Eroare", 1, "Imobilul " & j + 1 & " - vechi. " & errMsg, "Corectati coordonatele pentru imobilul " & j + 1 & " - vechi. ")
                        End If
                    End If
                End If
            Next

        Next
        ' booReturn is still True if no land or building polygon reported a repeated coordinate;
        ' otherwise it holds the value returned by the last adaugaEroare call.
        Return booReturn
    End Function

End Class
