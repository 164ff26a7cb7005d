Imports System.Windows.Forms

''' <summary>
''' Edits an address through cascading lists: the county filters the administrative units and the
''' chosen unit filters the localities, each list bound by BindList to a new DataView over a
''' _nomenclator table. On load the county and both type lists are bound first, and only then does
''' PopulateControls select values from the given row, so the cascade has data to fill. On Ok the
''' choice is validated and every field is written back into _currentaddress, with trimmed text and
''' empty strings for unchosen lists, before the dialog closes with OK.
''' </summary>
Public Class frmAdresa

    ''' <summary>
    ''' An existing row is edited in place on Ok. Nothing makes Ok create a new, detached row that
    ''' the caller adds to the Address table.
    ''' </summary>
    Public _currentaddress As CPXML.AddressRow
    ''' <summary>
    ''' A person's address may leave the county, unit and locality empty (only the description).
    ''' </summary>
    Public setAdrPersoana As Boolean = False

    Private Sub frmAdresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each list is bound to its own DataView, so the shared nomenclator tables stay unfiltered.
        BindList(cmbCounty, "County", "", "NAME", "COUNTYID")
        ' District types and street types share the Dictionary table and differ only by
        ' DICTIONARYCODE.
        BindList(cmbDistrictType, "Dictionary", "DICTIONARYCODE='DISTRICTTYPE'", "DICTIONARYITEMNAME", "DICTIONARYITEMCODE")
        BindList(cmbStreetType, "Dictionary", "DICTIONARYCODE='STREETTYPE'", "DICTIONARYITEMNAME", "DICTIONARYITEMCODE")
        If Not _currentaddress Is Nothing Then PopulateControls()
    End Sub

    ''' <summary>
    ''' The view is sorted by the display column, so each list is alphabetical by name.
    ''' </summary>
    Private Sub BindList(ByVal cmb As ComboBox, ByVal table As String, ByVal filter As String, ByVal display As String, ByVal value As String)
        cmb.DisplayMember = display
        cmb.ValueMember = value
        cmb.DataSource = New DataView(_nomenclator.Tables(table), filter, display, DataViewRowState.CurrentRows)
        ' Binding selects the first item, so -1 clears it; for the county and unit lists this also
        ' raises SelectedIndexChanged, which empties the list below.
        cmb.SelectedIndex = -1
    End Sub

    Private Sub cmbCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCounty.SelectedIndexChanged
        If cmbCounty.SelectedIndex = -1 Then
            cmbAdministrativeUnit.DataSource = Nothing
        Else
            ' The county id goes unquoted into the filter, so county 12 gives "COUNTYID=12"; each
            ' unit carries SIRUTA as its value.
            BindList(cmbAdministrativeUnit, "Administrativeunit", "COUNTYID=" & cmbCounty.SelectedValue, "NAME", "SIRUTA")
        End If
    End Sub

    Private Sub cmbAdministrativeUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAdministrativeUnit.SelectedIndexChanged
        If cmbAdministrativeUnit.SelectedIndex = -1 Then
            cmbLocality.DataSource = Nothing
        Else
            ' The locality filter uses the selected unit row's ADMINISTRATIVEUNITID column, not
            ' the SIRUTA value the list returns.
            BindList(cmbLocality, "Locality", "ADMINISTRATIVEUNITID=" & cmbAdministrativeUnit.SelectedItem("ADMINISTRATIVEUNITID"), "NAME", "SIRUTA")
        End If
    End Sub

    ''' <summary>
    ''' County and unit come from SIRSUP, the locality from SIRUTA.
    ''' </summary>
    Private Sub PopulateControls()
        With _currentaddress
            ' IsNumeric guards the unquoted filter below: SIRSUP "12345" gives "SIRUTA=12345".
            ' Selecting the county rebinds the units and selecting the unit rebinds the
            ' localities, so the three selections must keep this order.
            If Not .IsSIRSUPNull AndAlso IsNumeric(.SIRSUP) Then
                Dim ua() As DataRow = _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & .SIRSUP)
                If ua.Length > 0 Then
                    cmbCounty.SelectedValue = ua(0)("COUNTYID")
                    cmbAdministrativeUnit.SelectedValue = ua(0)("SIRUTA")
                    ' The locality is set only when the unit was found, because only then does the
                    ' locality list hold rows.
                    If Not .IsSIRUTANull AndAlso IsNumeric(.SIRUTA) Then cmbLocality.SelectedValue = CInt(.SIRUTA)
                End If
            End If
            ' AndAlso keeps a null INTRAVILAN from being read; it leaves the box unchecked.
            chkIntravilan.Checked = Not .IsINTRAVILANNull AndAlso .INTRAVILAN
            cmbDistrictType.SelectedValue = .DISTRICTTYPE
            txtDistrictName.Text = .DISTRICTNAME
            cmbStreetType.SelectedValue = .STREETTYPE
            txtStreetName.Text = .STREETNAME
            txtPostalNumber.Text = .POSTALNUMBER
            txtZipCode.Text = .ZIPCODE
            txtSection.Text = .SECTION
            txtBlock.Text = .BLOCK
            txtEntry.Text = .ENTRY
            txtFloor.Text = .FLOOR
            txtApNo.Text = .APNO
            txtDescription.Text = .DESCRIPTION
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A locality is required, except for a person's address with no unit chosen; a person with
        ' a unit but no locality is refused.
        If cmbLocality.SelectedIndex = -1 And Not (setAdrPersoana And cmbAdministrativeUnit.SelectedIndex = -1) Then
            MsgBox("Selectati judetul, unitatea administrativa si localitatea.", MsgBoxStyle.Exclamation, "Validare Adresa")
            Exit Sub
        End If
        ' The new row is only filled here and is not added to the Address table.
        If _currentaddress Is Nothing Then _currentaddress = _cpfile.Address.NewAddressRow
        With _currentaddress
            ' A person without a place keeps empty codes, so ShowAddress shows only the description.
            .SIRSUP = If(cmbAdministrativeUnit.SelectedIndex = -1, "", cmbAdministrativeUnit.SelectedValue.ToString)
            .SIRUTA = If(cmbLocality.SelectedIndex = -1, "", cmbLocality.SelectedValue.ToString)
            .INTRAVILAN = chkIntravilan.Checked
            .DISTRICTTYPE = If(cmbDistrictType.SelectedIndex = -1, "", cmbDistrictType.SelectedValue.ToString)
            .DISTRICTNAME = Trim(txtDistrictName.Text)
            .STREETTYPE = If(cmbStreetType.SelectedIndex = -1, "", cmbStreetType.SelectedValue.ToString)
            .STREETNAME = Trim(txtStreetName.Text)
            .POSTALNUMBER = Trim(txtPostalNumber.Text)
            .ZIPCODE = Trim(txtZipCode.Text)
            .SECTION = Trim(txtSection.Text)
            .BLOCK = Trim(txtBlock.Text)
            .ENTRY = Trim(txtEntry.Text)
            .FLOOR = Trim(txtFloor.Text)
            .APNO = Trim(txtApNo.Text)
            .DESCRIPTION = Trim(txtDescription.Text)
        End With
        ' DialogResult is set after every field is written, so a caller seeing OK gets a complete
        ' row.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves both type lists.
    ''' </summary>
    Private Sub cmbType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDistrictType.KeyDown, cmbStreetType.KeyDown
        ' Delete clears the type, which is optional.
        If e.KeyData = Keys.Delete Then CType(sender, ComboBox).SelectedIndex = -1
    End Sub
End Class
