' Runs the main window's life cycle and the editing of persons, deeds and immovables in the shared
' dataset _cpfile. On load it reads settings, may check for updates, asks for license data when it
' is missing, and then opens the file named by the first command-line argument or starts a new
' one; on closing it offers to save when any land rows exist. The currentlandid field holds the
' land chosen in lstImmovables, and the address, entity and delete handlers all work on that land,
' so the list selection must set it before they run. Deleting an immovable removes its parcels,
' address, points, buildings and approvals before the land row itself.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The save prompt appears only when the Land table has rows; with no land the form closes
    ''' without asking. Yes saves, Cancel keeps the form open, and No closes without saving.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _cpfile.Land.Rows.Count > 0 Then
            Dim valuser As MsgBoxResult
            ' No falls through both branches and lets the form close without saving.
            valuser = MsgBox("Salvati datele inainte de inchiderea aplicatiei?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Salvare la iesire")
            If valuser = MsgBoxResult.Yes Then
                ' The title still equals strFrmText only when no file name has been appended to
                ' it: a new file is offered the name "<series>_<year>_<counter>.cpxml", e.g.
                ' "X12_<year>_7.cpxml"; an opened (or saved) file is written back to its path, as
                ' Salveaza does.
                If Text = strFrmText Then
                    SaveData(_setari.SerieLicenta & "_" & Date.Now.Year & "_" & intFisierCounter & ".cpxml", True)
                Else
                    SaveData(strFisierDeschis, False)
                End If
                ' If the form's DialogResult reads Abort after the save call, closing is cancelled
                ' and the data stay loaded.
                If DialogResult = Windows.Forms.DialogResult.Abort Then
                    e.Cancel = True
                End If
            ElseIf valuser = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Settings are read first because the update flag, file counter, license check and tips option
    ''' below all come from _setari. The nomenclator is read before any file is loaded, since the
    ''' address handler looks up administrative units in it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSettings()
        ' An AutoUpdate value of 1 runs the update check at startup and ticks the matching menu
        ' item; any other value leaves the item unticked.
        If _setari.AutoUpdate = 1 Then
            CautaActualizari(False, False)
            RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Checked = True
        Else
            RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Checked = False
        End If

        ' The counter seeds the number in the default file name that FormClosing offers for a new
        ' file.
        intFisierCounter = _setari.NumarLucrare

        ' If either the license series or the authorized name is empty, the options dialog opens
        ' modally. GetSettings then runs again so the two text boxes show whatever the dialog
        ' stored.
        If _setari.SerieLicenta = "" Or _setari.NumeAutorizat = "" Then
            Dim frmOptiuni As New frmOptions
            frmOptiuni.ShowDialog()
            GetSettings()
            txtLicensedName.Text = _setari.NumeAutorizat
            txtLicenseNumber.Text = _setari.SerieLicenta

        End If
        If _setari.ShowTips = "1" Then
            Dim infoform As New frmInfo
            infoform.Show(Me)
        End If
        ReadNomenclator()
        ReadOnlyGrid(True)
        PopulateDictionaries()
        ' The first command-line argument is taken as the path of a file to open, and ReadXml
        ' fills a fresh CPXML, replacing the dataset already held.
        If My.Application.CommandLineArgs.Count > 0 Then
            _cpfile = New CPXML
            _cpfile.ReadXml(My.Application.CommandLineArgs.Item(0).ToString)
            ' strFrmText has to be captured after "{1}" is replaced with the version and before
            ' the path is appended. FormClosing compares the title with it to tell a new file from
            ' an opened one.
            Me.Text = Replace(Me.Text, "{1}", Application.ProductVersion)
            strFrmText = Me.Text
            strFisierDeschis = My.Application.CommandLineArgs.Item(0).ToString
            booFisierNou = False
            Me.Text = strFrmText & " - " & My.Application.CommandLineArgs.Item(0).ToString
            ' An opened file starts with the map unfiltered and the filter and selection buttons
            ' off, and RefreshAll then fills the controls from the loaded data.
            VIEWMAP.Filtered = False
            tlbCleanFilter.Enabled = False
            tlbCleanSelection.Enabled = False
            RefreshAll()
        Else
            NewFile()
            ' As after Fisier nou: the file has no path yet, so Salveaza asks where to save it.
            booFisierNou = True
            Me.Text = Replace(Me.Text, "{1}", Application.ProductVersion)
            strFrmText = Me.Text
            ' For a new file the options tab stays disabled until an immovable is added; the add
            ' and edit handlers enable it again.
            tabOptions.Enabled = False
        End If
        ' Keeps the map's active tool in step with the selection toggle button as the form
        ' finishes loading.
        If btMapSelect.Checked = True Then
            VIEWMAP.ButtonIndex = MapControl.ButtonsType.Selection
        End If
    End Sub

    ''' <summary>
    ''' The textual panel is shown only while the button is checked, and collapsing Panel1 gives its
    ''' space to the other panel.
    ''' </summary>
    Private Sub btViewTextual_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btViewTextual.CheckStateChanged
        If btViewTextual.Checked = True Then
            SplitContainer1.Panel1Collapsed = False
        Else
            SplitContainer1.Panel1Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Invalidate repaints the form after the splitter moves.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        Invalidate()
    End Sub

    Private Sub SplitContainer2_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        Invalidate()
    End Sub

    ''' <summary>
    ''' Requires a Land row whose LANDID equals currentlandid. If that land already has an address,
    ''' the existing row goes to frmAdresa for editing; if not, the dialog opens with Nothing and a
    ''' new row is added on OK. Either way the land is then linked, the text refreshed, and the
    ''' address copied to the land's buildings.
    ''' </summary>
    Private Sub cmdImmAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImmAddress.Click
        Dim frmAddress As New frmAdresa
        If Not CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).IsADDRESSIDNull Then
            ' The dialog gets a reference to the dataset's own address row, not a new row.
            frmAddress._currentaddress = DirectCast(_cpfile.Address.Select("ADDRESSID = " & CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID.ToString)(0), CPXML.AddressRow)
            frmAddress.ShowDialog(Me)
            If frmAddress.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The land's ADDRESSID is set again from the row the dialog returns, in case that
                ' row differs from the one passed in.
                CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID = frmAddress._currentaddress.ADDRESSID
                txtAddress.Text = ShowAddress(_cpfile.Address.Select("ADDRESSID=" & CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)(0))
                populeazaAdresaCladiri(CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)
                ' The Stereo 30 menu item is enabled only when the address's SIRSUP maps, in the
                ' nomenclator's Administrativeunit table, to COUNTYID "403"; any other county
                ' disables it.
                If _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & frmAddress._currentaddress.SIRSUP)(0)("COUNTYID") = "403" Then
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = True
                Else
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = False
                End If
            End If
        Else
            frmAddress._currentaddress = Nothing
            frmAddress.ShowDialog(Me)
            If frmAddress.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The new address row is added only on OK, so a cancelled dialog leaves the
                ' Address table unchanged.
                _cpfile.Address.AddAddressRow(frmAddress._currentaddress)
                CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID = frmAddress._currentaddress.ADDRESSID
                txtAddress.Text = ShowAddress(_cpfile.Address.Select("ADDRESSID=" & CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)(0))
                populeazaAdresaCladiri(CType(_cpfile.Land.Select("LANDID=" & currentlandid)(0), CPXML.LandRow).ADDRESSID)
                If _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & frmAddress._currentaddress.SIRSUP)(0)("COUNTYID") = "403" Then
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = True
                Else
                    Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives each building of the current land that has no address its own copy of the address
    ''' idAdresa. Buildings that already have an address keep it.
    ''' </summary>
    Private Sub populeazaAdresaCladiri(ByVal idAdresa As Integer)
        Dim buildings() As System.Data.DataRow = _cpfile.Building.Select("LANDID=" & currentlandid)
        For i As Integer = 0 To buildings.Length - 1
            Dim building = buildings(i)
            If CType(building, CPXML.BuildingRow).IsADDRESSIDNull() Then
                Dim adr = _cpfile.Address.NewAddressRow()
                ' Saves the ID the new row received when it was created, before the ItemArray copy
                ' below overwrites it.
                Dim idNou = CInt(adr("ADDRESSID"))
                Dim item() As System.Data.DataRow = _cpfile.Address.Select("ADDRESSID=" & idAdresa)
                ' Copying ItemArray also copies the source ADDRESSID, so the next line restores
                ' the new ID. For example, if the land address is 5 and the new row got 12, the
                ' copy sets 5, the reset gives 12, and the building points to 12.
                adr.ItemArray = item(0).ItemArray
                adr("ADDRESSID") = idNou
                _cpfile.Address.AddAddressRow(adr)
                building("ADDRESSID") = idNou
            End If
        Next
    End Sub

    ''' <summary>
    ''' The grid is unbound and emptied first, because rows are added to it by hand below.
    ''' </summary>
    Private Sub lstEntities_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEntities.SelectedIndexChanged
        dgCoords.DataSource = Nothing
        dgCoords.Rows.Clear()
        If lstEntities.SelectedIndex >= 0 Then
            ' Entries containing "TEREN" in any case show the land's points, selected by
            ' IMMOVABLEID; every other entry is treated as a building.
            If InStr(UCase(lstEntities.SelectedItem), "TEREN") > 0 Then
                Dim polygon As DataRow() = _cpfile.Points.Select("IMMOVABLEID = " & currentlandid)
                For j As Integer = 0 To polygon.Length - 1
                    Dim row(2) As String
                    row(0) = polygon(j)("NO")
                    ' With "####00.000", a coordinate has three decimals and at least two integer
                    ' digits, so 5.5 becomes "05.500".
                    row(1) = Format(polygon(j)("X"), "####00.000")
                    row(2) = Format(polygon(j)("Y"), "####00.000")
                    dgCoords.Rows.Add(row)
                Next
            Else

                ' The building number is the text up to the first space with every "C" removed:
                ' "C3 ..." gives "C3 ", then "3 ", which is matched as BUILDNO within the current
                ' land.
                Dim polygon As DataRow() = _cpfile.Points.Select("BUILDINGID = " & CType(_cpfile.Building.Select("BUILDNO = " & Replace(Strings.Left(lstEntities.SelectedItem, InStr(lstEntities.SelectedItem, " ")), "C", "") & " AND LANDID=" & currentlandid)(0), CPXML.BuildingRow).BUILDINGID)
                For j As Integer = 0 To polygon.Length - 1
                    Dim row(2) As String
                    row(0) = polygon(j)("NO")
                    row(1) = Format(polygon(j)("X"), "####00.000")
                    row(2) = Format(polygon(j)("Y"), "####00.000")
                    dgCoords.Rows.Add(row)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' currentlandid is 0 when nothing is selected. It must be set before PopulateControls and
    ''' PopulateElementsList run, because both read it.
    ''' </summary>
    Private Sub lstImmovables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstImmovables.SelectedIndexChanged
        If lstImmovables.SelectedIndex >= 0 Then
            currentlandid = CInt(lstImmovables.SelectedValue)
        Else
            currentlandid = 0
        End If
        PopulateControls()
        PopulateElementsList()
    End Sub

    ''' <summary>
    ''' A person row is added only on OK. The grid is rebound with AutoGenerateColumns off so that
    ''' only its defined columns show, and the new person is then selected by first and last name.
    ''' </summary>
    Private Sub btAddPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddPerson.Click
        Dim frmMember As New frmPerson
        frmMember.ShowDialog(Me)
        If frmMember.DialogResult = Windows.Forms.DialogResult.OK Then
            _cpfile.Person.AddPersonRow(frmMember._currentperson)
            dgPersons.AutoGenerateColumns = False
            dgPersons.DataSource = _cpfile.Person
            selecteazaRand(dgPersons, frmMember._currentperson.FIRSTNAME, frmMember._currentperson.LASTNAME, 0, 2)
        End If
    End Sub

    Private Sub btEditPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditPerson.Click
        If dgPersons.SelectedRows.Count = 0 Then
            MsgBox("Selectati o persoana din lista pentru a edita.", MsgBoxStyle.Exclamation, "Editare persoana")
        Else
            Dim frmMember As New frmPerson
            ' The grid's row index is used as the index into the Person table, which assumes the
            ' grid lists the rows in table order.
            frmMember._currentperson = _cpfile.Person(dgPersons.SelectedRows(0).Index)
            frmMember.ShowDialog(Me)
            If frmMember.DialogResult = Windows.Forms.DialogResult.OK Then

                dgPersons.AutoGenerateColumns = False
                dgPersons.DataSource = _cpfile.Person
                selecteazaRand(dgPersons, frmMember._currentperson.FIRSTNAME, frmMember._currentperson.LASTNAME, 0, 2)
            End If
        End If
    End Sub

    Private Sub btDelPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelPerson.Click
        If dgPersons.SelectedRows.Count = 0 Then
            MsgBox("Selectati o persoana din lista pentru a o sterge", MsgBoxStyle.Exclamation, "Stergere persoana")
        Else
            Dim valbox As MsgBoxResult
            valbox = MsgBox("Sunteti sigur ca vreti sa stergeti persoana ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Stergere persoana")
            If valbox = MsgBoxResult.Yes Then
                ' Removes the person at the same grid-to-table index as the edit handler, and only
                ' after the user confirms with Yes.
                _cpfile.Person.RemovePersonRow(_cpfile.Person(dgPersons.SelectedRows(0).Index))
                dgPersons.AutoGenerateColumns = False
                dgPersons.DataSource = _cpfile.Person
            End If
        End If
    End Sub

    Private Sub btAddDeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddDeed.Click
        Dim frmdeed As New frmActe
        frmdeed.ShowDialog(Me)
        If frmdeed.DialogResult = Windows.Forms.DialogResult.OK Then
            ' A deed row is added only on OK, and the grid then selects it by DEEDNUMBER, matched
            ' in column 0.
            _cpfile.Deed.AddDeedRow(frmdeed._currentdeed)
            dgDeeds.AutoGenerateColumns = False
            dgDeeds.DataSource = _cpfile.Deed
            selecteazaRand(dgDeeds, frmdeed._currentdeed.DEEDNUMBER, 0)
        End If
    End Sub

    Private Sub btEditDeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditDeed.Click
        If dgDeeds.SelectedRows.Count = 0 Then
            MsgBox("Selectati un document din lista pentru a edita", MsgBoxStyle.Exclamation, "Editare Document")
        Else
            Dim frmdeed As New frmActe
            ' The deed is picked by grid row index as a Deed table index, the same mapping the
            ' person handlers use.
            frmdeed._currentdeed = _cpfile.Deed(dgDeeds.SelectedRows(0).Index)
            frmdeed.ShowDialog(Me)
            If frmdeed.DialogResult = Windows.Forms.DialogResult.OK Then
                dgDeeds.AutoGenerateColumns = False
                dgDeeds.DataSource = _cpfile.Deed
                selecteazaRand(dgDeeds, frmdeed._currentdeed.DEEDNUMBER, 0)
            End If
        End If
    End Sub

    Private Sub btDelDeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelDeed.Click
        If dgDeeds.SelectedRows.Count = 0 Then
            MsgBox("Selectati un document din lista pentru a il sterge", MsgBoxStyle.Exclamation, "Stergere persoana")
        Else
            Dim valbox As MsgBoxResult
            valbox = MsgBox("Sunteti sigur ca vreti sa stergeti documentul ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Stergere persoana")
            If valbox = MsgBoxResult.Yes Then
                _cpfile.Deed.RemoveDeedRow(_cpfile.Deed(dgDeeds.SelectedRows(0).Index))
                dgDeeds.AutoGenerateColumns = False
                dgDeeds.DataSource = _cpfile.Deed
            End If
        End If
    End Sub

    Private Sub btAddImmovable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddImmovable.Click
        Dim esteAvizare As Integer
        ' The operation type is read from the first FileDescription row. TECH_APPROVAL and
        ' JUDICIAL_EXPERTISE set the flag to 1, and the If treats any nonzero value as True.
        If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" OrElse _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
            esteAvizare = 1
        Else
            esteAvizare = 0
        End If
        If esteAvizare Then
            ' In those operations no land dialog opens. If CheckbyOperation passes, a blank land
            ' row is added with ISNEW True and empty paper cadastral, topo and paper land book
            ' numbers.
            If CheckbyOperation(True, True, False) = True Then
                Dim newland = _cpfile.Land.NewLandRow
                newland.ISNEW = True
                newland.PAPERCADNO = ""
                newland.TOPONO = ""
                newland.PAPERLANDBOOKNO = ""
                _cpfile.Land.AddLandRow(newland)
                PopulateImmovables()
                ' Selecting the new land raises the list's selection handler, which updates
                ' currentlandid and refills the controls for it.
                lstImmovables.SelectedValue = newland.LANDID
                If lstImmovables.Items.Count > 0 Then
                    tabOptions.Enabled = True
                End If
            End If
        Else
            Dim frmLand As New frmImobil
            frmLand.ShowDialog(Me)
            If frmLand.DialogResult = Windows.Forms.DialogResult.OK Then
                _cpfile.Land.AddLandRow(frmLand._currentland)
                PopulateImmovables()
                lstImmovables.SelectedValue = frmLand._currentland.LANDID
                If lstImmovables.Items.Count > 0 Then
                    tabOptions.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the approval operations this handler edits the land's Approval row instead of the land.
    ''' Otherwise it edits the selected land in frmImobil in edit mode and then rebuilds the map.
    ''' </summary>
    Private Sub btEditImmovable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditImmovable.Click
        Dim esteAvizare As Integer
        If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" OrElse _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
            esteAvizare = 1
        Else
            esteAvizare = 0
        End If
        If esteAvizare Then
            Dim frmAtest As New frmApproval
            If _cpfile.Approval.Select("LANDID=" & currentlandid).Length > 0 Then
                frmAtest._currentapproval = CType(_cpfile.Approval.Select("LANDID=" & currentlandid)(0), CPXML.ApprovalRow)
            End If
            frmAtest.ShowDialog(Me)
            If frmAtest.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The row returned by the dialog is added only when the land has no approval yet,
                ' so this path never adds a second approval for the same land.
                If _cpfile.Approval.Select("LANDID=" & currentlandid).Length = 0 Then
                    _cpfile.Approval.AddApprovalRow(frmAtest._currentapproval)
                End If
                PopulateControls()
            End If
        Else
            If lstImmovables.SelectedIndices.Count = 0 Then
                MsgBox("Selectati un imobil din lista pentru a edita", MsgBoxStyle.Exclamation, "Editare Imobil")
                Exit Sub
            End If
            Dim frmLand As New frmImobil
            frmLand._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
            frmLand.esteEditare = True
            frmLand.ShowDialog(Me)
            If frmLand.DialogResult = Windows.Forms.DialogResult.OK Then
                PopulateImmovables()
                lstImmovables.SelectedValue = frmLand._currentland.LANDID
                ' The map elements are rebuilt through RepopulateGraphic, which receives
                ' VIEWMAP.Errors, so edits to the land show up on the map.
                VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                VIEWMAP.Invalidate()
                If lstImmovables.Items.Count > 0 Then
                    tabOptions.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub btDelImmovable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelImmovable.Click
        If lstImmovables.SelectedIndices.Count = 0 Then
            MsgBox("Selectati un imobil din lista pentru a il sterge", MsgBoxStyle.Exclamation, "Stergere imobil")
        Else
            Dim valbox As MsgBoxResult
            valbox = MsgBox("Sunteti sigur ca vreti sa stergeti imobilul cu datele aferente acestuia ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Stergere imobil")
            If valbox = MsgBoxResult.Yes Then
                ' A land is deleted only when exactly one item is selected, but RefreshAll still
                ' runs in either case. The entity list is cleared because its entries belonged to
                ' the selected land.
                If lstImmovables.SelectedItems.Count = 1 Then
                    stergeImobil(lstImmovables.SelectedValue)
                End If
                RefreshAll()
                lstEntities.Items.Clear()
                If lstImmovables.Items.Count > 0 Then
                    tabOptions.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The LANDID must fit in a Short. The land row is removed last because its ADDRESSID is read
    ''' while its dependent rows are being deleted.
    ''' </summary>
    Private Sub stergeImobil(ByVal intIdImobil As Short)
        stergeParcele(intIdImobil)
        If Not IsDBNull(_cpfile.Land.Select("LANDID=" & intIdImobil)(0)("ADDRESSID")) Then
            stergeAdresa(_cpfile.Land.Select("LANDID=" & intIdImobil)(0)("ADDRESSID"))
        End If

        stergePuncte(intIdImobil, "imobil")
        stergeCladiri(intIdImobil)

        ' Every approval row linked to the land is removed, not just the first one.
        If _cpfile.Approval.Rows.Count > 0 Then
            If _cpfile.Approval.Select("LANDID=" & intIdImobil).Length > 0 Then
                Dim dataApp As DataRow() = _cpfile.Approval.Select("LANDID=" & intIdImobil)
                For item As Integer = 0 To dataApp.Length - 1
                    _cpfile.Approval.RemoveApprovalRow(dataApp(item))
                Next
            End If
        End If
        _cpfile.Land.RemoveLandRow(_cpfile.Land.Select("LANDID=" & intIdImobil)(0))
    End Sub

    Private Sub stergeParcele(ByVal intIdImobil As Short)
        ' Select returns an array of rows, so removing those rows from the table does not disturb
        ' the loop.
        For Each r As Data.DataRow In _cpfile.Parcel.Select("LANDID=" & intIdImobil)
            Dim parc As CPXML.ParcelRow = r
            _cpfile.Parcel.RemoveParcelRow(parc)
        Next
    End Sub

    ''' <summary>
    ''' "imobil" deletes points by IMMOVABLEID and "cladire" deletes them by BUILDINGID. Any other
    ''' string, including a different case, deletes nothing.
    ''' </summary>
    Private Sub stergePuncte(ByVal intId As Short, ByVal strObiect As String)
        Select Case strObiect
            Case "imobil"
                For Each r As Data.DataRow In _cpfile.Points.Select("IMMOVABLEID=" & intId)
                    Dim punct As CPXML.PointsRow = r
                    _cpfile.Points.RemovePointsRow(punct)
                Next
            Case "cladire"
                For Each r As Data.DataRow In _cpfile.Points.Select("BUILDINGID=" & intId)
                    Dim punct As CPXML.PointsRow = r
                    _cpfile.Points.RemovePointsRow(punct)
                Next
        End Select
    End Sub


    Private Sub stergeAdresa(ByVal intIdAdresa As Integer)
        ' The address is removed only when exactly one row has this ID; when there are no matches
        ' or several, the table is left unchanged.
        If _cpfile.Address.Select("ADDRESSID=" & intIdAdresa).Length = 1 Then
            _cpfile.Address.RemoveAddressRow(_cpfile.Address.Select("ADDRESSID=" & intIdAdresa)(0))
        End If
    End Sub

End Class
