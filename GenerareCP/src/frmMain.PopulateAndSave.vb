' Fills the main form's lists, grids and text boxes from the dataset in _cpfile for the land
' chosen by currentlandid, and writes that dataset out as XML. PopulateElementsList is the central
' refresh. It lists the land and its buildings with rounded areas, then calls PopulateParcels
' (which calls SumParcels) and PopulateBuildings, which bind grids to filtered copies of the
' tables. PopulateIndUnits and PopulateCommonParts instead filter the shared tables directly by
' lstBuildings.SelectedValue, which PopulateBuildings binds. DeleteLand removes a land with its
' dependent rows, children first, and SaveData stamps the file-description row before writing.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds lstEntities for currentlandid: the land comes first, then one entry per building
    ''' sorted by BUILDNO. Every area is rounded to areadecimals, and an area that rounds to 0 is
    ''' shown without its "- ... mp" suffix.
    ''' </summary>
    Public Sub PopulateElementsList()
        Dim TotalBuildingArea, TotalParcelArea As Double
        Dim count As Integer

        lstEntities.Items.Clear()

        ' With areadecimals = 2, a land area of 0.004 rounds to 0, so the entry is the bare
        ' "Teren".
        If Math.Round(LandArea(currentlandid), areadecimals) = 0 Then
            lstEntities.Items.Add("Teren")
        Else
            lstEntities.Items.Add("Teren" + Space(4) + "- " + Math.Round(LandArea(currentlandid), areadecimals).ToString + " mp")
        End If
        TotalBuildingArea = CalculateBuildingTotalArea()
        TotalParcelArea = CalculateParcelTotalArea()
        If TotalBuildingArea <> 0 Then
            txtTotalBuildingsArea.Text = TotalBuildingArea
        Else
            txtTotalBuildingsArea.Text = ""
        End If

        If TotalParcelArea <> 0 Then
            txtTotalParcelsArea.Text = TotalParcelArea
            ' The land's MEASUREDAREA is overwritten with the parcel total only for an existing
            ' land (ISNEW False) that has fewer than 3 points under its IMMOVABLEID. A land with 3
            ' or more points keeps its stored value.
            If currentlandid <> 0 And _cpfile.Land.Rows.Count > 0 Then
                If _cpfile.Points.Select("IMMOVABLEID=" + currentlandid.ToString).Length < 3 And _cpfile.Land.FindByLANDID(currentlandid).ISNEW = False Then
                    _cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA = Math.Round(TotalParcelArea, areadecimals)
                End If
            End If
        Else
            txtTotalParcelsArea.Text = ""
            If currentlandid <> 0 And _cpfile.Land.Rows.Count > 0 Then
                If _cpfile.Points.Select("IMMOVABLEID=" + currentlandid.ToString).Length < 3 And _cpfile.Land.FindByLANDID(currentlandid).ISNEW = False Then
                    _cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA = 0
                End If
            End If
        End If

        Dim bd As Data.DataTable
        ' Filtering and sorting act on a copy's DefaultView, so the view of the shared Building
        ' table used elsewhere is left untouched.
        bd = _cpfile.Building.Copy
        bd.DefaultView.RowFilter = "LANDID = " + currentlandid.ToString
        bd.DefaultView.Sort = "BUILDNO"

        For count = 0 To bd.DefaultView.Count - 1
            If Math.Round(BuildingArea(bd.DefaultView(count).Item("BUILDINGID")), areadecimals) = 0 Then
                lstEntities.Items.Add("C" & bd.DefaultView(count).Item("BUILDNO") & " ")
            Else
                ' Space pads BUILDNO to 8 characters so the "- " columns line up: for BUILDNO "12"
                ' the result is "C12" plus 6 spaces, then "- 85.5 mp".
                lstEntities.Items.Add("C" & bd.DefaultView(count).Item("BUILDNO") & Space((8 - Len(bd.DefaultView(count).Item("BUILDNO").ToString))) & "- " & Math.Round(BuildingArea(bd.DefaultView(count).Item("BUILDINGID")), areadecimals) & " mp")
            End If
        Next
        ' The coordinate grid is emptied because it belonged to the previously selected element.
        dgCoords.Rows.Clear()

        PopulateParcels()

        ' With no land row for currentlandid (none yet, or none selected: Mono's ListBox raises
        ' SelectedIndexChanged with no selection while it moves to another item) FindByLANDID would
        ' return Nothing, so nothing below may run.
        If _cpfile.Land.FindByLANDID(currentlandid) Is Nothing Then
            Exit Sub
        End If

        If Not _cpfile.Land.FindByLANDID(currentlandid).IsADDRESSIDNull Then
            txtAddress.Text = ShowAddress(_cpfile.Address.FindByADDRESSID(_cpfile.Land.FindByLANDID(currentlandid).ADDRESSID))
        Else
            txtAddress.Text = ""
        End If


        If Not _cpfile.Land.FindByLANDID(currentlandid).IsBUILDINGLEGALAREANull Then
            txtLegalBuildingsArea.Text = _cpfile.Land.FindByLANDID(currentlandid).BUILDINGLEGALAREA
        Else
            txtLegalBuildingsArea.Text = ""
        End If

        If Not _cpfile.Land.FindByLANDID(currentlandid).IsPARCELLEGALAREANull Then
            txtLegalParcelsArea.Text = _cpfile.Land.FindByLANDID(currentlandid).PARCELLEGALAREA
        Else
            txtLegalParcelsArea.Text = ""
        End If

        PopulateBuildings()
    End Sub

    ''' <summary>
    ''' Toggles editing of dgCoords as a whole. Column 0 stays read-only in both modes, and columns
    ''' 1 and 2 are re-typed as Double each call.
    ''' </summary>
    Private Sub ReadOnlyGrid(ByVal value As Boolean)
        ' The current cell is left first: Mono keeps a new row that holds it as "being added" once
        ' adding is switched off, and the next edit then shows the last point as the new row.
        If value Then dgCoords.CurrentCell = Nothing
        dgCoords.AllowUserToAddRows = Not value
        dgCoords.AllowUserToDeleteRows = Not value
        dgCoords.ReadOnly = value

        dgCoords.Columns(0).ReadOnly = True

        dgCoords.Columns(1).ValueType = Type.GetType("System.Double")
        ' Mono's text cells keep the type they were made with (Object), not the column's, so the
        ' templates carry Double to the rows made later, the new row included.
        dgCoords.Columns(1).CellTemplate.ValueType = dgCoords.Columns(1).ValueType
        ' The format gives at least one integer digit and exactly three decimals: 12.5 shows as
        ' "12.500" and 0.25 as "0.250".
        dgCoords.Columns(1).DefaultCellStyle.Format = "#####0.000"
        dgCoords.Columns(2).ValueType = Type.GetType("System.Double")
        dgCoords.Columns(2).CellTemplate.ValueType = dgCoords.Columns(2).ValueType
        dgCoords.Columns(2).DefaultCellStyle.Format = "#####0.000"

    End Sub


    Private Sub PopulateParcels()

        Dim par As Data.DataTable
        par = _cpfile.Parcel.Copy
        ' The grid is bound to a filtered copy, so it shows a snapshot of the parcels taken when
        ' this runs. It is rebuilt on every call.
        par.DefaultView.RowFilter = "LANDID = " + currentlandid.ToString
        par.DefaultView.Sort = "NUMBER"

        dgParcels.AutoGenerateColumns = False

        dgParcels.DataSource = par
        ' SumParcels builds its own filtered copy rather than reusing this one.
        SumParcels()

    End Sub

    Private Sub SumParcels()
        Dim par As Data.DataTable
        Dim i As Integer
        Dim areas As Double

        par = _cpfile.Parcel.Copy
        par.DefaultView.RowFilter = "LANDID = " + currentlandid.ToString
        par.DefaultView.Sort = "NUMBER"
        areas = 0
        For i = 0 To par.DefaultView.Count - 1
            ' Val parses with a period as decimal separator and stops at the first other
            ' character. A null MEASUREDAREA becomes an empty string and adds 0.
            areas += Val(par.DefaultView(i).Item("MEASUREDAREA").ToString)
        Next

        If Math.Round(areas, areadecimals) <> 0 Then
            txtTotalParcelsArea.Text = Math.Round(areas, areadecimals)
            ' Applies the same under-3-points, not-new rule as PopulateElementsList, so the stored
            ' land area follows the freshly summed parcels.
            If _cpfile.Points.Select("IMMOVABLEID=" + currentlandid.ToString).Length < 3 And _cpfile.Land.FindByLANDID(currentlandid).ISNEW = False Then
                _cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA = Math.Round(areas, areadecimals)
            End If
        Else
            txtTotalParcelsArea.Text = ""
        End If
    End Sub

    Private Sub PopulateBuildings()

        Dim bd As Data.DataTable
        Dim i As Integer
        Dim dcol As New System.Data.DataColumn
        Dim areas As Double

        bd = _cpfile.Building.Copy
        bd.DefaultView.RowFilter = "LANDID = " + currentlandid.ToString
        ' The expression column prefixes each building number with "C", so BUILDNO 3 gives "C3" as
        ' the list text. BUILDINGID stays the selected value.
        With dcol
            .DataType = Type.GetType("System.String")
            .ColumnName = "INDEX"
            .Expression = "'C' + BUILDNO"
        End With
        ' The computed column is added only to the copy, so the shared Building table does not
        ' gain an INDEX column.
        bd.Columns.Add(dcol)
        bd.DefaultView.Sort = "BUILDNO"

        dgBuildings.AutoGenerateColumns = False
        dgBuildings.DataSource = bd
        lstBuildings.DisplayMember = "INDEX"
        lstBuildings.ValueMember = "BUILDINGID"
        ' DisplayMember and ValueMember are set before DataSource, so the list uses them from the
        ' moment it binds.
        lstBuildings.DataSource = bd
        areas = 0
        For i = 0 To bd.DefaultView.Count - 1
            areas += Val(bd.DefaultView(i).Item("MEASUREDAREA").ToString)
        Next

        ' This total is summed from the rows' MEASUREDAREA and replaces the value
        ' PopulateElementsList put in txtTotalBuildingsArea just before.
        If Math.Round(areas, areadecimals) <> 0 Then
            txtTotalBuildingsArea.Text = Math.Round(areas, areadecimals)
        Else
            txtTotalBuildingsArea.Text = ""
        End If


    End Sub

    Private Sub PopulateIndUnits()

        Dim IU As Data.DataTable

        ' No copy is made here: the filter and sort are set on the shared IU table's DefaultView
        ' and stay there for any other user of that view.
        IU = _cpfile.IU
        IU.DefaultView.RowFilter = "BUILDINGID = " & lstBuildings.SelectedValue
        IU.DefaultView.Sort = "IDENTIFIER"

        dgIndividualUnit.AutoGenerateColumns = False
        dgIndividualUnit.DataSource = IU

        ' The grid is re-sorted ascending on its first column after binding.
        dgIndividualUnit.Sort(dgIndividualUnit.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub


    Private Sub PopulateCommonParts()

        Dim cp As Data.DataTable
        Dim i As Integer
        Dim myline As String
        Dim nrRand As Integer

        ' As with IU, the filter is applied to the shared BuildingCommonParts table's DefaultView.
        cp = _cpfile.BuildingCommonParts
        txtCommonParts.Text = ""

        cp.DefaultView.RowFilter = "BUILDINGID=" & lstBuildings.SelectedValue
        cp.DefaultView.Sort = "COMMONPARTTYPE"

        myline = ""
        nrRand = 1
        For i = 0 To cp.DefaultView.Count - 1
            myline = myline + cp.DefaultView(i).Item("COMMONPARTTYPE").ToString + ", "
            ' A line break is inserted once the text reaches twice nrRand hundred characters. At
            ' 199 characters Int(1.99) = 1 and no break is added; at 200 it is 2, so a break is
            ' added and nrRand becomes 2. The next break then waits for 400 characters, counting
            ' the inserted vbCrLf.
            If Int(Len(myline) / (nrRand * 100)) > 1 Then
                nrRand = nrRand + 1
                myline += vbCrLf
            End If
        Next
        ' Every type, the last included, is followed by ", ".
        txtCommonParts.Text = myline
    End Sub

    Private Sub PopulateImmovables()

        Dim dt As New System.Data.DataTable()
        Dim dc1 As System.Data.DataColumn
        Dim dc2 As System.Data.DataColumn
        Dim dr1 As System.Data.DataRow
        Dim dr2 As System.Data.DataRow
        Dim counter As Integer

        ' ID holds LANDID as an Integer, so setting lstImmovables.SelectedValue to a LANDID finds its
        ' item (Mono matches SelectedValue by Equals, and a String "1" never equals 1).
        dc1 = New System.Data.DataColumn("ID", GetType(Integer))
        dc2 = New System.Data.DataColumn("NUMAR_TIP")

        dt.Columns.Add(dc1)
        dt.Columns.Add(dc2)

        ' The label scheme depends on OPERATIONTYPE in the first FileDescription row. Every land
        ' gets a label either way; only the text changes.
        If CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE <> "TECH_APPROVAL" And CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE <> "JUDICIAL_EXPERTISE" Then
            For counter = 0 To _cpfile.Land.Count - 1
                dr1 = dt.NewRow()
                dr1("ID") = CType(_cpfile.Land.Rows(counter), CPXML.LandRow).LANDID
                If CType(_cpfile.Land.Rows(counter), CPXML.LandRow).ISNEW = True Then
                    ' Numbering follows row position, not LANDID: the third land row is "Imobil 3"
                    ' whatever its ID.
                    dr1("NUMAR_TIP") = "Imobil " + (counter + 1).ToString + " - nou"
                Else
                    dr1("NUMAR_TIP") = "Imobil " + (counter + 1).ToString + " - vechi"
                End If
                dt.Rows.Add(dr1)
            Next
        Else
            For counter = 0 To _cpfile.Land.Count - 1
                dr2 = dt.NewRow()
                dr2("ID") = CType(_cpfile.Land.Rows(counter), CPXML.LandRow).LANDID
                dr2("NUMAR_TIP") = "Receptie tehnica " + (counter + 1).ToString
                dt.Rows.Add(dr2)
            Next
        End If
        lstImmovables.ValueMember = "ID"
        lstImmovables.DisplayMember = "NUMAR_TIP"
        ' DataSource is assigned last, after both members are set.
        lstImmovables.DataSource = dt
    End Sub

    ''' <summary>
    ''' Deletes a land and everything under it in this order: parcels, then for each building its
    ''' points, common parts and individual units before the building row, then the land's own
    ''' points (keyed by IMMOVABLEID), and finally the land row.
    ''' </summary>
    Public Sub DeleteLand(ByVal landid As Integer)

        Dim parcelrow As CPXML.ParcelRow
        Dim mybuildingrow As CPXML.BuildingRow
        Dim rows_p() As Data.DataRow
        Dim pointrow As CPXML.PointsRow
        Dim rows_cp() As Data.DataRow
        Dim commonpartrow As CPXML.BuildingCommonPartsRow
        Dim rows_i() As Data.DataRow
        Dim irow As CPXML.IURow

        'stergem parcelele
        For Each parcelrow In _cpfile.Parcel.Select("LANDID=" + landid.ToString)
            _cpfile.Parcel.RemoveParcelRow(parcelrow)
        Next

        'stergem constructiile
        For Each mybuildingrow In _cpfile.Building.Select("LANDID=" + landid.ToString)
            'stergem punctele de constructie
            rows_p = _cpfile.Points.Select("BUILDINGID=" + mybuildingrow.BUILDINGID.ToString)
            ' Select returns an array, so removing rows while looping over it does not disturb the
            ' enumeration.
            For Each pointrow In rows_p
                _cpfile.Points.RemovePointsRow(pointrow)
            Next

            'stergem partile comune
            rows_cp = _cpfile.BuildingCommonParts.Select("BUILDINGID=" + mybuildingrow.BUILDINGID.ToString)
            For Each commonpartrow In rows_cp
                _cpfile.BuildingCommonParts.RemoveBuildingCommonPartsRow(commonpartrow)
            Next

            'stergem unitatile individuale
            rows_i = _cpfile.IU.Select("BUILDINGID=" + mybuildingrow.BUILDINGID.ToString)
            For Each irow In rows_i
                _cpfile.IU.RemoveIURow(irow)
            Next

            _cpfile.Building.RemoveBuildingRow(mybuildingrow)
        Next

        'stergem punctele de teren
        rows_p = _cpfile.Points.Select("IMMOVABLEID=" + landid.ToString)
        For Each pointrow In rows_p
            _cpfile.Points.RemovePointsRow(pointrow)
        Next

        ' The land must exist. Otherwise Select returns an empty array and indexing it with (0)
        ' raises an exception.
        _cpfile.Land.RemoveLandRow(_cpfile.Land.Select("LANDID=" + landid.ToString)(0))

    End Sub

    Private Sub PopulatePerson()
        dgPersons.AutoGenerateColumns = False
        dgPersons.DataSource = _cpfile.Person
    End Sub
    Private Sub PopulateDeed()
        dgDeeds.AutoGenerateColumns = False
        dgDeeds.DataSource = _cpfile.Deed
    End Sub

    ''' <summary>
    ''' Callers can read Me.DialogResult afterwards. It is Abort when validation fails, the dialog
    ''' is cancelled or the name is too long, and OK otherwise.
    ''' </summary>
    Private Sub SaveData(ByVal filename As String, ByVal booIncrementeaza As Boolean)

        Dim saveform As New frmSalvare
        Dim mydlg As SaveFileDialog

        saveform.Owner = Me
        ' When validation fails, frmSalvare is shown modally and nothing is written.
        If saveform.ValidateforSave = False Then
            saveform.ShowDialog(Me)
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' When booIncrementeaza is True the user picks the target in a save dialog. When it is
        ' False the data is written straight to filename and a confirmation is shown.
        If booIncrementeaza = True Then
            mydlg = New SaveFileDialog
            mydlg.Filter = "Fisier CP 2.0(*.cpxml)|*.cpxml"
            mydlg.FileName = filename
            ' A new file gets no initial directory, since filename has no folder of its own to
            ' start from.
            If booFisierNou = False Then
                mydlg.InitialDirectory = Path.GetDirectoryName(filename)
            End If
            mydlg.OverwritePrompt = True

            If mydlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' The 255-character limit applies to the file's name. When it is exceeded nothing
                ' is written and the counter is not advanced.
                If Path.GetFileName(mydlg.FileName).Length > 255 Then
                    MsgBox("Numele fisierului este prea mare. Maximul de caractere este 255." & vbCrLf & "Modificati numele fisierului.", MsgBoxStyle.Exclamation, "Input incorect")
                    Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                Else
                    ' Only the name part of the path is stored in FILENAME. The version, operation
                    ' type and licence fields are refreshed on every save.
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILENAME = Path.GetFileName(mydlg.FileName)
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEVERSION = Application.ProductVersion
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = cmbOperationType.SelectedValue
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).LICENSEDNAME = _setari.NumeAutorizat
                    CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).LICENSENUMBER = _setari.SerieLicenta
                    ' IgnoreSchema writes the data without an inline XML schema.
                    _cpfile.WriteXml(mydlg.FileName, Data.XmlWriteMode.IgnoreSchema)
                    Me.Text = strFrmText + " - " + mydlg.FileName

                    If booIncrementeaza = True Then
                        ' The counters advance only after a successful write, so a cancelled
                        ' dialog or a rejected name leaves them unchanged.
                        modMain.incrementeazaNrLucrare()
                        intFisierCounter = intFisierCounter + 1
                    End If

                    ' The path chosen in the dialog becomes the currently open file.
                    strFisierDeschis = mydlg.FileName

                End If
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            End If
        Else
            ' Stamps the same five fields as the dialog branch, but from the given filename, and
            ' leaves the counters unchanged.
            CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILENAME = Path.GetFileName(filename)
            CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEVERSION = Application.ProductVersion
            CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).OPERATIONTYPE = cmbOperationType.SelectedValue
            CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).LICENSEDNAME = _setari.NumeAutorizat
            CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).LICENSENUMBER = _setari.SerieLicenta
            _cpfile.WriteXml(filename, Data.XmlWriteMode.IgnoreSchema)
            Me.Text = strFrmText + " - " + filename
            MsgBox("Fisierul a fost salvat in locatia " + filename, MsgBoxStyle.Information)
        End If

    End Sub


End Class
