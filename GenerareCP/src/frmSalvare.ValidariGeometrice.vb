' Validates the cadastral data set `_cpfile` before saving, using two kinds of checks. Geometric
' checks test land and building shapes, either as NetTopologySuite polygons built from the point
' table or as drawn polygons from the owner map. Rule checks (`ERR1`–`ERR9`) take their severity,
' message and suggestion from the `ValidariCP.xml` rule table. Every problem is reported through
' `adaugaEroare`, and each `ERR` sub needs `citesteValidari` to have filled `fValidariCp` first.
' Land numbers in messages are the row position in the `Land` table plus one.
Imports NetTopologySuite.Algorithm
Imports NetTopologySuite.Geometries
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form
#Region "Validari geometrice"

    ''' <summary>
    ''' For each land with at least three points, builds an NTS polygon and locates every vertex of
    ''' each of its buildings against it. Each vertex that lands in the exterior adds its own error,
    ''' so a building lying wholly outside a four-vertex land yields four errors. The result is the
    ''' value returned by the last `adaugaEroare` call, or True if nothing was reported.
    ''' </summary>
    Private Function validareBuildingOutsideLand2() As Boolean
        Dim locator As PointLocator
        Dim landGeometry As Polygon
        Dim locationStatus As NetTopologySuite.Geometries.Location
        Dim punct As CPXML.PointsRow
        Dim building As CPXML.BuildingRow
        Dim booReturn As Boolean = True
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim buildingRows() As DataRow
        Dim pointRows() As DataRow
        Dim land As CPXML.LandRow
        For i = 0 To _cpfile.Land.Count - 1
            land = _cpfile.Land.Item(i)

            'testeaza numarul de puncte valabile ale terenul
            If _cpfile.Points.Select("IMMOVABLEID=" & land.LANDID).Length >= 3 Then
                landGeometry = clsTopology.createNTSGeometryfromXML(land.LANDID, 0)


                buildingRows = _cpfile.Building.Select("LANDID=" & land.LANDID)
                For j = 0 To buildingRows.Length - 1
                    building = buildingRows(j)
                    ' Buildings with fewer than three points are skipped here; `ERR8` reports
                    ' them.
                    If _cpfile.Points.Select("BUILDINGID=" & building.BUILDINGID).Length >= 3 Then

                        pointRows = _cpfile.Points.Select("BUILDINGID=" & building.BUILDINGID)

                        For k = 0 To pointRows.Length - 1
                            punct = pointRows(k)
                            locator = New PointLocator
                            ' Coordinates are rounded to `coorddecimals` places and Z is forced to
                            ' 0, so only planar position is compared; for example, with 2 decimals
                            ' X = 100.456 becomes 100.46.
                            locationStatus = locator.Locate(New NetTopologySuite.Geometries.CoordinateZ(Math.Round(punct.X, coorddecimals), Math.Round(punct.Y, coorddecimals), 0), landGeometry)
                            ' Only `Exterior` is an error; a vertex on the land edge gets
                            ' `Location.Boundary` and passes.
                            If locationStatus = NetTopologySuite.Geometries.Location.Exterior Then
                                ' `ISNEW` only switches the label between "nou" and "vechi"; the
                                ' two messages are otherwise identical.
                                If land.ISNEW Then
                                    booReturn = adaugaEroare("Eroare", 0, "Imobilul " & (i + 1) & " - nou. Constructia C" & building.BUILDNO & " nu se afla in interiorul terenului. " & _
                                                             "Verificati/Modificati coordonatele punctului " & punct.NO & " al constructiei.", "Verificati coordonatele punctului " & punct.NO & " al cladirii.")

                                Else
                                    booReturn = adaugaEroare("Eroare", 0, "Imobilul " & (i + 1) & " - vechi. Constructia C" & building.BUILDNO & " nu se afla in interiorul terenului. " & _
                                                             "Verificati/Modificati coordonatele punctului " & punct.NO & " al constructiei.", "Verificati coordonatele punctului " & punct.NO & " al cladirii.")
                                End If

                            End If
                        Next
                    End If
                Next
            End If

        Next
        Return booReturn

    End Function

    ''' <summary>
    ''' Same containment question, but answered on the polygons drawn in the owner map rather than
    ''' on the point table. Each land row is matched to the first map polygon with its `LANDID` and
    ''' type `Teren`; unmatched lands are skipped. Its buildings, sorted by `BUILDNO`, are matched
    ''' by `BUILDINGID` and type `Cladire`, and `GeometryValidation.IsOutside` decides. One error is
    ''' added per building, not per vertex.
    ''' </summary>
    Private Function validareBuildingOutsideLand() As Boolean
        ' Requires the form to have a `frmMain` owner; the cast fails for any other owner.
        Dim outPolygons As PolygonsGDI = CType(Me.Owner, frmMain).VIEWMAP.Elements
        Dim validareGeometrica As GeometryValidation
        Dim cladiri As DataTable
        Dim strMsg As String
        Dim booReturn As Boolean = True
        Dim i As Integer, j As Integer
        Dim k As Integer
        Dim land As PolygonGDI
        Dim building As PolygonGDI
        For i = 0 To _cpfile.Land.Rows.Count - 1
            validareGeometrica = New GeometryValidation
            land = Nothing
            For j = 0 To outPolygons.Count - 1
                ' Both ID and type must match, so a building polygon that shares the land's
                ' numeric ID is not taken for the land.
                If CType(outPolygons.Item(j), PolygonGDI).ID = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID And CType(outPolygons.Item(j), PolygonGDI).Type = PolygonType.Teren Then
                    land = CType(outPolygons.Item(j), PolygonGDI)
                    Exit For
                Else
                    land = Nothing
                End If
            Next
            If Not land Is Nothing Then
                ' Filtering a copy leaves the shared `Building` table's default view untouched;
                ' sorting by `BUILDNO` makes errors appear in building-number order.
                cladiri = _cpfile.Building.Copy()
                cladiri.DefaultView.RowFilter = "LANDID=" & CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
                cladiri.DefaultView.Sort = "BUILDNO"
                For k = 0 To cladiri.DefaultView.Count - 1
                    ' `Item(k)` is a `DataRowView` in filtered and sorted order, so `k` is not an
                    ' index into the original table.
                    Dim intBuildingId As Integer = cladiri.DefaultView.Item(k)("BUILDINGID")
                    building = Nothing
                    For j = 0 To outPolygons.Count - 1
                        If CType(outPolygons.Item(j), PolygonGDI).ID = intBuildingId And CType(outPolygons.Item(j), PolygonGDI).Type = PolygonType.Cladire Then
                            building = CType(outPolygons.Item(j), PolygonGDI)
                            Exit For
                        Else
                            building = Nothing
                        End If
                    Next
                    If Not building Is Nothing Then
                        strMsg = ""
                        validareGeometrica = New GeometryValidation
                        If validareGeometrica.IsOutside(strMsg, land, building) Then
                            If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                                booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - nou. Constructia C" & cladiri.DefaultView.Item(k)("BUILDNO").ToString & " se afla in afara terenului." & vbNewLine, "Corectati coordonatele constructiei sau ale terenului")
                            Else
                                booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - vechi. Constructia C" & cladiri.DefaultView.Item(k)("BUILDNO").ToString & " se afla in afara terenului." & vbNewLine, "Corectati coordonatele constructiei sau ale terenului")
                            End If
                        End If
                    End If
                Next
            End If
        Next
        Return booReturn
    End Function

    ''' <summary>
    ''' Flags land and building polygons whose area is exactly zero although they have three or more
    ''' points; for example, (0,0), (1,1), (2,2) all lie on one line. Buildings of a land are
    ''' checked even when the land itself has no drawn polygon.
    ''' </summary>
    Private Function validareColinearPoints() As Boolean
        Dim outPolygons As PolygonsGDI = CType(Me.Owner, frmMain).VIEWMAP.Elements
        Dim booReturn As Boolean = True
        Dim i As Integer, j As Integer
        Dim k As Integer
        Dim land As PolygonGDI
        Dim building As PolygonGDI
        Dim cladiri As DataTable
        For i = 0 To _cpfile.Land.Rows.Count - 1
            land = Nothing
            For j = 0 To outPolygons.Count - 1
                If CType(outPolygons.Item(j), PolygonGDI).ID = CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID And CType(outPolygons.Item(j), PolygonGDI).Type = PolygonType.Teren Then
                    land = CType(outPolygons.Item(j), PolygonGDI)
                    Exit For
                Else
                    land = Nothing
                End If
            Next
            If Not land Is Nothing Then
                ' The comparison is exact, so a nearly collinear shape with a tiny nonzero area is
                ' not flagged. Two-point shapes are excluded because they always have zero area.
                If land.Area() = 0 And land.Points.Count > 2 Then
                    If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                        booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - nou. Punctele terenului sunt colineare.", "Corectati coordonatele pentru imobilul " & (i + 1) & " - nou. ")
                    Else
                        booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - vechi. Punctele terenului sunt colineare.", "Corectati coordonatele pentru imobilul " & (i + 1) & " - vechi. ")
                    End If
                End If
            End If


            ' Runs outside the land check, so it covers buildings whether or not the land polygon
            ' was found.
            cladiri = _cpfile.Building.Copy()
            cladiri.DefaultView.RowFilter = "LANDID=" & CType(_cpfile.Land.Rows(i), CPXML.LandRow).LANDID
            cladiri.DefaultView.Sort = "BUILDNO"
            For k = 0 To cladiri.DefaultView.Count - 1
                Dim intBuildingId As Integer = cladiri.DefaultView.Item(k)("BUILDINGID")
                For j = 0 To outPolygons.Count - 1
                    If CType(outPolygons.Item(j), PolygonGDI).ID = intBuildingId And CType(outPolygons.Item(j), PolygonGDI).Type = PolygonType.Cladire Then
                        building = CType(outPolygons.Item(j), PolygonGDI)
                        Exit For
                    Else
                        building = Nothing
                    End If
                Next
                If Not building Is Nothing Then
                    If building.Area() = 0 And building.Points.Count > 2 Then
                        If CType(_cpfile.Land.Rows(i), CPXML.LandRow).ISNEW Then
                            booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - nou. Punctele constructiei C" & cladiri.DefaultView(k)("BUILDNO").ToString & " sunt colineare.", "Corectati coordonatele pentru imobilul " & (i + 1) & " - nou. ")
                        Else
                            booReturn = adaugaEroare("Eroare", 1, "Imobilul " & (i + 1) & " - vechi. Punctele constructiei C" & cladiri.DefaultView(k)("BUILDNO").ToString & " sunt colineare.", "Corectati coordonatele pentru imobilul " & (i + 1) & " - vechi. ")
                        End If

                    End If
                End If
            Next
        Next
        Return booReturn
    End Function

    ''' <summary>
    ''' Copies each geometry error already collected by the main map into the error list. It reads
    ''' the default `frmMain` instance, not `Me.Owner`, and returns True only when the map holds no
    ''' errors.
    ''' </summary>
    Public Function esteGraficValid() As Boolean
        Dim booReturn As Boolean = True
        Dim eroare As ErrorGDI
        For Each eroare In frmMain.VIEWMAP.Errors
            booReturn = adaugaEroare("Eroare", 0, eroare.Value, "Corectati geometria imobilelor")
        Next
        Return booReturn
    End Function

#End Region
#Region "Validari Cerinte documentatie CP"
    ''' <summary>
    ''' Loads the rule table from `Data\ValidariCP.xml` under the startup folder into a new
    ''' `ValidariCP` set. If the file is missing it returns False and leaves `fValidariCp`
    ''' unchanged.
    ''' </summary>
    Private Function citesteValidari() As Boolean
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Data\ValidariCP.xml") = False Then
            Return False
        End If
        fValidariCp = New ValidariCP
        fValidariCp.ReadXml(Application.StartupPath & "\Data\ValidariCP.xml")
        Return True
    End Function

    ''' <summary>
    ''' All `ERR` subs follow one pattern: they read their own row by `CodValidare`, then report
    ''' when the condition holds. If `TipValidare` is True the entry is an "Avertizare" with 1; if
    ''' False it is an "Eroare" with 0. This one fires when there are no land rows.
    ''' </summary>
    Public Sub ERR1()
        ' Indexing `(0)` throws if the XML lacks a row for this code; the lookup is repeated for
        ' each of the three fields.
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR1'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR1'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR1'")(0).Item("Sugestie")
        If _cpfile.Land.Rows.Count <= 0 Then
            If tipValidare Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires only when no person rows exist and the land count fits the operation type.
    ''' </summary>
    Public Sub ERR2()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR2'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR2'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR2'")(0).Item("Sugestie")
        If _cpfile.Person.Rows.Count = 0 Then
            ' A first registration is reported only with exactly one land, so 0 lands pass. Any
            ' other operation is reported with 0 or 1 land. `FileDescription` must contain at
            ' least one row.
            If (_cpfile.FileDescription.Item(0).OPERATIONTYPE <> "FIRST_REGISTRATION" And _cpfile.Land.Rows.Count < 2) Or (_cpfile.FileDescription.Item(0).OPERATIONTYPE = "FIRST_REGISTRATION" And _cpfile.Land.Rows.Count = 1) Then
                If tipValidare Then
                    adaugaEroare("Avertizare", 1, mesaj, sugestie)
                Else
                    adaugaEroare("Eroare", 0, mesaj, sugestie)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires when the `Deed` table is empty.
    ''' </summary>
    Public Sub ERR3()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR3'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR3'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR3'")(0).Item("Sugestie")
        If _cpfile.Deed.Rows.Count = 0 Then
            If tipValidare Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts lands marked new and reports when there are fewer than two; for example, one new and
    ''' three old lands fire it.
    ''' </summary>
    Public Sub ERR4()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR4'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR4'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR4'")(0).Item("Sugestie")
        Dim i As Int16 = 0
        Dim rowLand As DataRow
        For Each rowLand In _cpfile.Land
            If rowLand.Item("ISNEW") Then
                i += 1
            End If
        Next
        If i < 2 Then
            If tipValidare Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of `ERR4` for lands not marked new; for example, three new and one old land fire it.
    ''' </summary>
    Public Sub ERR5()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR5'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR5'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR5'")(0).Item("Sugestie")
        Dim i As Int16 = 0
        Dim rowLand As DataRow
        For Each rowLand In _cpfile.Land
            If Not rowLand.Item("ISNEW") Then
                i += 1
            End If
        Next
        If i < 2 Then
            If tipValidare Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires when the `IU` table has no rows.
    ''' </summary>
    Public Sub ERR6()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR6'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR6'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR6'")(0).Item("Sugestie")
        If _cpfile.IU.Rows.Count = 0 Then
            If tipValidare Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reports each new land with too few points, one entry per land, naming it through
    ''' `ExtractImmNamefromList` with its `LANDID`.
    ''' </summary>
    Public Sub ERR7()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR7'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR7'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR7'")(0).Item("Sugestie")
        Dim vCoord As String() = validareCoordonateImobil(True) 'True - cele noi
        Dim i As Int16
        If vCoord(0) = "false" Then
            If tipValidare Then
                ' Starts at 1 because slot 0 holds only the "true"/"false" flag.
                For i = 1 To vCoord.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vCoord.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a flag-plus-IDs array. Slot 0 is "false" if any land whose `ISNEW` equals `booNou`
    ''' has two or fewer points in `Points`; slots 1 onward hold those `LANDID` values as text. For
    ''' example, failing lands 5 and 8 give {"false","5","8"}, and no failures give {"true"}.
    ''' </summary>
    Private Function validareCoordonateImobil(ByVal booNou As Boolean) As String()
        Dim rowLand As DataRow
        Dim strReturn(0) As String
        strReturn(0) = "true"
        For Each rowLand In _cpfile.Land.Rows
            If rowLand.Item("ISNEW") = booNou And _cpfile.Points.Select("IMMOVABLEID=" & rowLand.Item("LANDID")).Length <= 2 Then
                ' `ReDim` takes an upper bound, so passing the current length adds exactly one
                ' slot; for example, length 1 becomes length 2.
                ReDim Preserve strReturn(strReturn.Length)
                strReturn(0) = "false"
                strReturn(strReturn.Length - 1) = rowLand.Item("LANDID")
            End If
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Reports buildings with fewer than three points on new lands, naming both the building and
    ''' its land.
    ''' </summary>
    Public Sub ERR8()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR8'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR8'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR8'")(0).Item("Sugestie")
        Dim vCoord As String() = validareCoordonateCladire(True) 'True - cele noi
        If vCoord(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                ' Walks the array in pairs: `vCoord(i)` is the `LANDID`, `vCoord(i + 1)` is "C"
                ' plus `BUILDNO`.
                For i = 1 To vCoord.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & vCoord(i + 1) & " din " & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vCoord.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & vCoord(i + 1) & " din " & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns slot 0 as a flag followed by (`LANDID`, "C"&amp;`BUILDNO`) pairs for buildings with
    ''' fewer than three points on lands whose `ISNEW` equals `booNou`. For example, buildings 1 and
    ''' 3 on land 5 give {"false","5","C1","5","C3"}. It exits early with {"true"} when there are no
    ''' buildings.
    ''' </summary>
    Private Function validareCoordonateCladire(ByVal booNou As Boolean) As String()
        Dim rowLand As DataRow
        Dim rowBuilding As DataRow
        Dim buildingRows() As DataRow
        Dim landRows() As DataRow
        Dim strReturn(0) As String
        strReturn(0) = "true"
        If _cpfile.Building.Rows.Count <= 0 Then
            Return strReturn
        End If
        ' Concatenating the Boolean yields "ISNEW=True" or "ISNEW=False", which the `DataTable`
        ' filter syntax accepts as Boolean literals.
        landRows = _cpfile.Land.Select("ISNEW=" & booNou)
        Dim i As Int32
        Dim j As Int32
        For i = 0 To landRows.Length - 1
            rowLand = landRows(i)
            buildingRows = _cpfile.Building.Select("LANDID=" & rowLand.Item("LANDID"))
            For j = 0 To buildingRows.Length - 1
                rowBuilding = buildingRows(j)
                If _cpfile.Points.Select("BUILDINGID=" & rowBuilding.Item("BUILDINGID")).Length < 3 Then
                    ' Upper bound of length plus one adds two slots, for example length 1 to 3.
                    ' The last two slots then receive the land ID and the building label.
                    ReDim Preserve strReturn(strReturn.Length + 1)
                    strReturn(0) = "false"
                    strReturn(strReturn.Length - 2) = rowBuilding.Item("LANDID")
                    strReturn(strReturn.Length - 1) = "C" & rowBuilding.Item("BUILDNO")
                End If
            Next
        Next

        Return strReturn
    End Function

    ''' <summary>
    ''' Same as `ERR7`, but for lands not marked new.
    ''' </summary>
    Public Sub ERR9()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR9'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR9'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR9'")(0).Item("Sugestie")
        Dim vCoord As String() = validareCoordonateImobil(False) 'False - cele vechi
        Dim i As Int16
        If vCoord(0) = "false" Then
            If tipValidare Then
                For i = 1 To vCoord.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vCoord.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(vCoord(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

#End Region
End Class
