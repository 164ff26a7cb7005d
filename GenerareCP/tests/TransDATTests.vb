Public Class TransDATTests

    ' The 2D Helmert step between the OS projection and Stereo 70 / Stereo 30: dm in ppm, Rz in
    ' arc-seconds, counter-clockwise from East to North, about the origin of the coordinates. With
    ' these units and this sign, each set in dV and its reverse set undo each other.
    Private Shared Sub Helmert(ByVal tE As Double, ByVal tN As Double, ByVal dm As Double, ByVal Rz As Double,
                               ByRef E As Double, ByRef N As Double)
        Dim s As Double = 1.0 + dm * 0.000001
        Dim r As Double = Rz * Math.PI / (180.0 * 3600.0)
        Dim e1 As Double = tE + s * (E * Math.Cos(r) - N * Math.Sin(r))
        N = tN + s * (E * Math.Sin(r) + N * Math.Cos(r))
        E = e1
    End Sub

    <Fact>
    Public Sub OriginMapsTo500000InTheProjectionBeforeTheHelmertStep()
        Dim x70, y70 As Double
        Assert.Equal("Done", TransDAT.Transform.ETRS89toST70(46.0, 25.0, x70, y70))

        Dim e As Double = 500000.0
        Dim n As Double = 500000.0
        Helmert(TransDAT.dV.tE_OS_St70, TransDAT.dV.tN_OS_St70, TransDAT.dV.dm_OS_St70, TransDAT.dV.Rz_OS_St70, e, n)
        ' In Stereo 70, x is North and y is East.
        Assert.Equal(n, x70, 0.0001)
        Assert.Equal(e, y70, 0.0001)
    End Sub

    <Fact>
    Public Sub ETRS89ToStereo70AndBack()
        Dim x70, y70, lat, lon As Double
        Assert.Equal("Done", TransDAT.Transform.ETRS89toST70(47.75, 22.5, x70, y70))
        Assert.Equal("Done", TransDAT.Transform.ST70toETRS89(x70, y70, lat, lon))
        ' 1e-8 degrees is about a millimetre.
        Assert.Equal(47.75, lat, 0.00000001)
        Assert.Equal(22.5, lon, 0.00000001)
    End Sub

    <Fact>
    Public Sub Stereo30ToStereo70MovesByTheHelmertKilometresAndBack()
        ' East, North in Stereo 30.
        For Each p As Double() In {New Double() {450000.0, 400000.0}, New Double() {350000.0, 650000.0}}
            Dim x70, y70, x30, y30 As Double
            Assert.Equal("Done", TransDAT.Transform.ST30toST70(p(0), p(1), x70, y70))

            ' Through ETRS89 the projection cancels out, leaving the two Helmert steps: some 30 km
            ' East and -11 km North here.
            Dim e As Double = p(0)
            Dim n As Double = p(1)
            Helmert(TransDAT.dV.tE_St30_OS, TransDAT.dV.tN_St30_OS, TransDAT.dV.dm_St30_OS, TransDAT.dV.Rz_St30_OS, e, n)
            Helmert(TransDAT.dV.tE_OS_St70, TransDAT.dV.tN_OS_St70, TransDAT.dV.dm_OS_St70, TransDAT.dV.Rz_OS_St70, e, n)
            Assert.Equal(n, x70, 0.001)
            Assert.Equal(e, y70, 0.001)

            Assert.Equal("Done", TransDAT.Transform.ST70toST30(x70, y70, x30, y30))
            Assert.Equal(p(0), x30, 0.001)
            Assert.Equal(p(1), y30, 0.001)
        Next
    End Sub

    <Fact>
    Public Sub InputOutsideTheProjectionGivesInputDataErrors()
        Dim x70 As Double = -1.0
        Dim y70 As Double = -1.0
        Assert.Equal("Input Data Errors!", TransDAT.Transform.ETRS89toST70(-90.0, 25.0, x70, y70))
        Assert.Equal(-1.0, x70)
        Assert.Equal(-1.0, y70)

        Dim lat As Double = -1.0
        Dim lon As Double = -1.0
        Assert.Equal("Input Data Errors!", TransDAT.Transform.ST70toETRS89(Double.NaN, 500000.0, lat, lon))
        Assert.Equal(-1.0, lat)
        Assert.Equal(-1.0, lon)
    End Sub

    <Fact>
    Public Sub MenuConvertsEveryPointOfABucharestFileToStereo70()
        Dim f As frmMain = MainFormHelper.Open()
        _cpfile = SampleFile.Make()
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND" ' an old immovable: valid for it
        f.RefreshAll()
        Dim x70, y70, bx70, by70 As Double
        TransDAT.Transform.ST30toST70(40.0, 30.0, x70, y70)
        TransDAT.Transform.ST30toST70(10.0, 20.0, bx70, by70)
        Dim seen = MainFormHelper.Answer(Sub() f.Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.PerformClick(), Function(d) DialogResult.OK)
        Assert.Equal({"Conversie in Stereo 70: Toate coordonatele au fost translatate cu succes in Stereo70."}, seen)
        ' Point 3 of the land was X 40, Y 30 (East, North in Stereo 30); X and Y are East and North.
        Assert.Equal(y70, _cpfile.Points(2).X, 3)
        Assert.Equal(x70, _cpfile.Points(2).Y, 3)
        ' The building's last point (10, 20) too.
        Assert.Equal(by70, _cpfile.Points(7).X, 3)
        Assert.Equal(bx70, _cpfile.Points(7).Y, 3)
    End Sub

End Class
