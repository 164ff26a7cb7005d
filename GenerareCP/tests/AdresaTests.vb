''' <summary>
''' Tests frmAdresa on an in-memory nomenclator and a fresh CPXML, both rebuilt in the constructor
''' so every test starts from the same shared data. One test builds a new address from chosen combo
''' values; the other opens an existing address row, checks the names shown for its codes, then
''' edits it.
''' </summary>
Public Class AdresaTests

    Private Shared Sub AddTable(ByVal name As String, ByVal cols As String, ByVal ParamArray rows As Object()())
        Dim t As DataTable = _nomenclator.Tables.Add(name)
        For Each c As String In cols.Split(","c)
            ' Columns whose name ends in ID, plus SIRUTA, are typed Integer; all others, including
            ' DICTIONARYCODE, are String.
            t.Columns.Add(c, If(c.EndsWith("ID") Or c = "SIRUTA", GetType(Integer), GetType(String)))
        Next
        For Each r As Object() In rows
            t.Rows.Add(r)
        Next
    End Sub

    Public Sub New()
        _cpfile = New CPXML
        _nomenclator = New DataSet
        AddTable("County", "COUNTYID,SIRUTA,NAME", {10, 10, "ALBA"}, {403, 403, "BUCURESTI"})
        AddTable("AdministrativeUnit", "ADMINISTRATIVEUNITID,COUNTYID,SIRUTA,NAME", {1, 10, 1017, "ALBA IULIA"}, {2, 10, 1300, "AIUD"}, {3, 403, 179132, "SECTOR 1"})
        AddTable("Locality", "LOCALITYID,ADMINISTRATIVEUNITID,SIRUTA,NAME", {11, 1, 1026, "ALBA IULIA"}, {12, 1, 1035, "BARABANT"}, {21, 2, 1310, "AIUD"})
        AddTable("Dictionary", "DICTIONARYCODE,DICTIONARYITEMCODE,DICTIONARYITEMNAME", {"STREETTYPE", "STR", "STRADA"}, {"STREETTYPE", "BD", "BULEVARD"}, {"DISTRICTTYPE", "CART", "CARTIER"})
    End Sub

    <Fact>
    Public Sub NewAddressGetsTheChosenPlaceAndStreet()
        Dim f As New frmAdresa
        f._currentaddress = Nothing
        f.Show()
        f.cmbCounty.SelectedValue = 10
        f.cmbAdministrativeUnit.SelectedValue = 1017
        f.cmbLocality.SelectedValue = 1035
        f.cmbStreetType.SelectedValue = "BD"
        f.txtStreetName.Text = "Transilvaniei"
        f.cmdOk.PerformClick()
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' SIRSUP takes the administrative unit's SIRUTA (1017) and SIRUTA the locality's (1035);
        ' Address.Count stays 0, so a new address comes back through _currentaddress without being
        ' added to the table.
        Assert.Equal("1017", f._currentaddress.SIRSUP)
        Assert.Equal("1035", f._currentaddress.SIRUTA)
        Assert.Equal("BD", f._currentaddress.STREETTYPE)
        Assert.Equal("Transilvaniei", f._currentaddress.STREETNAME)
        Assert.Equal(0, _cpfile.Address.Count)
    End Sub

    <Fact>
    Public Sub ExistingAddressIsShownAndEditedInPlace()
        Dim row As CPXML.AddressRow = _cpfile.Address.NewAddressRow
        row.SIRSUP = "1300"
        row.SIRUTA = "1310"
        row.STREETTYPE = "STR"
        row.STREETNAME = "Unirii"
        _cpfile.Address.AddAddressRow(row)
        Dim f As New frmAdresa
        f._currentaddress = row
        f.Show()
        ' Codes 1300 and 1310 resolve through the nomenclator to unit and locality AIUD, the
        ' county to ALBA through unit 2's COUNTYID 10, and STR to its dictionary name STRADA.
        Assert.Equal("ALBA", f.cmbCounty.Text)
        Assert.Equal("AIUD", f.cmbAdministrativeUnit.Text)
        Assert.Equal("AIUD", f.cmbLocality.Text)
        Assert.Equal("STRADA", f.cmbStreetType.Text)
        f.txtStreetName.Text = "Cuza Voda"
        f.cmdOk.PerformClick()
        Assert.Same(row, f._currentaddress)
        Assert.Equal("Cuza Voda", row.STREETNAME)
        Assert.Equal("1310", row.SIRUTA)
    End Sub
End Class
