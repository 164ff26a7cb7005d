''' <summary>
''' Checks the typed CPXML dataset in three ways. A sample file written to XML and read back must
''' keep its rows and the links between them. Marking a land new must empty the topographic numbers
''' of the land, its building, its individual unit and its parcel. Deleting a building must keep the
''' land's building legal area in step. The last two tests work on the shared modMain._cpfile, which
''' each one replaces with a fresh sample.
''' </summary>
Public Class CPXMLTests
    <Fact>
    Public Sub CpxmlFileWritesAndReadsBackWithNothingLost()
        Dim cp = SampleFile.Make()
        Dim path = IO.Path.GetTempFileName()
        ' IgnoreSchema writes data only, and the new CPXML reads it against its own typed schema.
        cp.WriteXml(path, XmlWriteMode.IgnoreSchema)
        Dim back As New CPXML()
        back.ReadXml(path)
        IO.File.Delete(path)
        Assert.Equal(cp.GetXml(), back.GetXml())
        Dim person = back.Person(0)
        Assert.Equal("Lalelelor", person.AddressRow.STREETNAME)
        Assert.Equal(back.FileDescription(0).FILEID, person.FileDescriptionRow.FILEID)
        Assert.Equal(4, back.Land(0).GetPointsRows().Length)
        Assert.Equal(20.0, back.Building(0).GetPointsRows()(2).Y)
        ' The same object is expected: the parent row is resolved inside the read-back dataset.
        Assert.Same(back.Land(0), back.Parcel(0).LandRow)
    End Sub

    <Fact>
    Public Sub LandMarkedNewLosesItsTopographicNumbersDownTheTree()
        modMain._cpfile = SampleFile.Make()
        modMain._cpfile.Land(0).ISNEW = True
        Assert.Equal("", modMain._cpfile.Land(0).TOPONO)
        Assert.Equal("", modMain._cpfile.Building(0).TOPONO)
        Assert.Equal("", modMain._cpfile.IU(0).TOPONO)
        Assert.Equal("", modMain._cpfile.Parcel(0).TOPONO)
    End Sub

    <Fact>
    Public Sub DeletingABuildingKeepsTheLandsBuildingAreaInStep()
        modMain._cpfile = SampleFile.Make()
        Dim cp = modMain._cpfile
        Dim second = cp.Building.AddBuildingRow(cp.Land(0), Nothing, 2, 30, 30, "CL", 1, 0, 0, "", True, 30, "", 0)
        ' The land's building area never typed: nothing to subtract.
        cp.Land(0).SetBUILDINGLEGALAREANull()
        second.Delete()
        Assert.True(cp.Land(0).IsBUILDINGLEGALAREANull())
        second = cp.Building.AddBuildingRow(cp.Land(0), Nothing, 2, 30, 30, "CL", 1, 0, 0, "", True, 30, "", 0)
        ' The land's 130 minus the deleted building's 30 is expected to leave 100.
        cp.Land(0).BUILDINGLEGALAREA = 130
        second.Delete()
        Assert.Equal(100.0, cp.Land(0).BUILDINGLEGALAREA)
        cp.Building(0).Delete()
        Assert.True(cp.Land(0).IsBUILDINGLEGALAREANull())
    End Sub
End Class
