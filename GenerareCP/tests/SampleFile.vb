''' <summary>
''' A small cadastral file for the tests: one address, person and deed, a 40 x 30 land (points
''' 1-4, ISNEW False) with one parcel, a 10 x 10 building C1 inside it (points 5-8) with one
''' individual unit and one common part.
''' </summary>
Public Module SampleFile
    Public Function Make() As CPXML
        Dim cp As New CPXML()
        Dim fd = cp.FileDescription.AddFileDescriptionRow("test", "1.0.0", "FIRST_REGISTRATION", "Ion Popescu", "RO-123")
        Dim adr = cp.Address.AddAddressRow("179141", "179141", True, "", "", "Strada", "Lalelelor", "7", "", "", "", "", "", "", "")
        cp.Person.AddPersonRow(adr, "Maria", True, "Ionescu", "2800101000000", "", "I", "RO", "CI", "XX", "123456", "", "", "", fd)
        cp.Deed.AddDeedRow("12", New Date(2020, 1, 2), "CONTRACT", "Notar", fd)
        Dim land = cp.Land.AddLandRow("", "", "100", adr, 1200, 1200, False, fd, 100)
        cp.Parcel.AddParcelRow(land, 1, 1200, "CC", True, 0, "", "", "", "", "101")
        Dim building = cp.Building.AddBuildingRow(land, adr, 1, 100, 100, "CL", 1, 1, 0, "", True, 100, "100-C1", 0)
        cp.IU.AddIURow(building, 1, "", "1", "", 50, 50, "", "", "", "", "", "", "", "100-C1-U1")
        cp.BuildingCommonParts.AddBuildingCommonPartsRow(building, "ACOPERIS")
        AddRing(cp, land, Nothing, 1, New Double() {0, 0, 40, 0, 40, 30, 0, 30})
        AddRing(cp, Nothing, building, 5, New Double() {10, 10, 20, 10, 20, 20, 10, 20})
        cp.AcceptChanges()
        Return cp
    End Function

    ''' <summary>Adds the points of a ring (x1, y1, x2, y2…) numbered from firstNo.</summary>
    Public Sub AddRing(ByVal cp As CPXML, ByVal land As CPXML.LandRow, ByVal building As CPXML.BuildingRow, ByVal firstNo As Integer, ByVal xy As Double())
        For i As Integer = 0 To xy.Length - 1 Step 2
            cp.Points.AddPointsRow(land, building, CStr(firstNo + i \ 2), xy(i), xy(i + 1))
        Next
    End Sub
End Module
