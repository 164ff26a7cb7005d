''' <summary>
''' Runs a wizard that imports an old-format CP file into the current cpxml dataset _cpfile, either
''' as a new land or in place of an existing one. The user browses for a file, which is loaded into
''' _selectedcpfile and summarised as text. The next page offers overwriting only when _cpfile
''' already holds lands. On moving from that page to the last one, BeforeSwitchPages checks the
''' file's building references, validates the user's choice and asks the owning frmMain to allow the
''' operation; ConvertCPToCPXML then appends address, land, building, parcel and point rows, with
''' codes looked up in the _nomenclator tables.
''' </summary>
Public Class frmImportCP
    ''' <summary>
    ''' Old file chosen on the file page, replaced on every successful browse. The description, the
    ''' building reference check and the conversion all read it, so it must be loaded before the
    ''' choice page is left.
    ''' </summary>
    Dim _selectedcpfile As OldCP

    Private Sub frmImportCP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts as None so the caller sees OK only when wzControl_Finish runs.
        Me.DialogResult = Windows.Forms.DialogResult.None
        PopulateDictionaries()
    End Sub
#Region "Wizard"
    Private Sub wzControl_AfterSwitchPages(ByVal sender As System.Object, ByVal e As CustomControls.Wizard.AfterSwitchPagesEventArgs) Handles wzControl.AfterSwitchPages
        ' de cele mai multe ori se actualizeaza informatiile de pe pagina
        If e.NewIndex = 1 And e.OldIndex = 0 Then
            wzControl.NextEnabled = False
            Me.txtCPContainer.Text = ""
            Me.txtFilePath.Text = ""
        ElseIf e.NewIndex = 2 Then
            ' With no lands in _cpfile there is nothing to overwrite, so only the new immovable
            ' option is usable. Otherwise overwrite is preselected and the list is rebuilt each
            ' time the page is shown.
            If _cpfile.Land.Count = 0 Then
                Me.rdNewImmovable.Checked = True
                Me.rdOverwrite.Enabled = False
            Else
                Me.rdOverwrite.Checked = True
                Me.rdOverwrite.Enabled = True
                PopulateImmovables()
            End If
        End If
    End Sub
    Private Sub wzControl_BeforeSwitchPages(ByVal sender As System.Object, ByVal e As CustomControls.Wizard.BeforeSwitchPagesEventArgs) Handles wzControl.BeforeSwitchPages
        ' All validation and the import itself run only when moving forward from the choice page
        ' to the last page. Setting e.Cancel keeps the wizard on the choice page.
        If e.OldIndex = 2 And e.NewIndex = 3 Then
            ' Checked first, so a file whose points name unknown buildings is rejected before any
            ' land is deleted.
            If Not BuildingsAndPointsConvert() Then
                MsgBox("Fisierul selectat contine constructii sau puncte care nu pot fi importate.", MsgBoxStyle.Exclamation, "Import fisier CP v 1.0")
                e.Cancel = True
                Exit Sub
            End If

            If rdOverwrite.Checked Then
                If lstImmovables.SelectedIndex < 0 Then
                    MsgBox("Selectati un imobil din lista pentru a suprascrie.", MsgBoxStyle.Information, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If

                Dim answer As MsgBoxResult = MsgBox("Sunteti sigur ca vreti sa inlocuiti imobilul selectat?" & vbNewLine & "Toate datele asociate imobilului vor fi pierdute.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Import fisier CP v1.0")

                If answer = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' The old land's type and paper numbers are read here, before DeleteLand removes
                ' it. They are passed to the conversion so the replacement keeps the same LANDID,
                ' type and numbers.
                Dim oldlandid As Integer = CInt(Me.lstImmovables.SelectedValue)
                Dim oldimmovabletype As Boolean = _cpfile.Land.FindByLANDID(oldlandid).ISNEW

                ' check by operation for individual files
                If Not CType(Me.Owner, frmMain).CheckbyOperation(False, oldimmovabletype, False) Then
                    e.Cancel = True
                    Exit Sub
                End If

                Dim oldcad As String = _cpfile.Land.FindByLANDID(oldlandid).PAPERCADNO
                Dim oldcf As String = _cpfile.Land.FindByLANDID(oldlandid).PAPERLANDBOOKNO
                Dim oldtopo As String = _cpfile.Land.FindByLANDID(oldlandid).TOPONO

                ' The old land is removed through frmMain before ConvertCPToCPXML adds a land row
                ' carrying the same oldlandid.
                CType(Me.Owner, frmMain).DeleteLand(CInt(Me.lstImmovables.SelectedValue))
                ConvertCPToCPXML(oldlandid, oldimmovabletype, oldcad, oldcf, oldtopo)
                e.Cancel = False
            ElseIf rdNewImmovable.Checked Then
                ' daca se colecteaza un imobil nou se verifica daca se pot salva datele
                ' daca datele nu sunt complete se afiseaza un mesaj si datele
                ' daca datele sunt ok, se afiseaza meniul inchidere wizard
                If cmbImmovabletype.SelectedIndex < 0 Then
                    MsgBox("Selectati tipul imobilului.", MsgBoxStyle.Information, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If

                ' Only an old immovable (SelectedValue False) needs an identifier. The check fails
                ' when both the cadastral and the topographic number are blank, while the land
                ' book number may stay empty. A new immovable passes with all three blank.
                If (Trim(txtCadastralNumber.Text) = "" And cmbImmovabletype.SelectedValue = False And Trim(txtTopoNo.Text) = "") Then
                    MsgBox("Completati numarul cadastral sau topografic al imobilului vechi.", MsgBoxStyle.Exclamation, "Import fisier CP v 1.0")
                    e.Cancel = True
                    Exit Sub
                End If
                ' check by operation for individual files
                If Not CType(Me.Owner, frmMain).CheckbyOperation(True, CBool(cmbImmovabletype.SelectedValue), False) Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Called with no arguments, so oldlandid is 0 and the land keeps the LANDID of its
                ' new row and reads its type and numbers from the form.
                ConvertCPToCPXML()
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' converteste datele de la forma veche de fisier la noua forma
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ConvertCPToCPXML(Optional ByVal oldlandid As Integer = 0, Optional ByVal isnew As Boolean = False, Optional ByVal oldcad As String = "", Optional ByVal oldcf As String = "", Optional ByVal oldtopo As String = "")
        With _selectedcpfile
            ' face o convertire a datelor la noua forma

            Dim adr As cpxml.AddressRow = _cpfile.Address.NewAddressRow
            With .Filestruct
                ' IE = 1 marks intravilan. The file's SIRUTA is then the locality, and SIRSUP is
                ' found by looking up that locality's ADMINISTRATIVEUNITID and taking the
                ' administrative unit's SIRUTA. Otherwise the file's SIRUTA is itself the unit's
                ' code. Each Select is indexed with (0), so a SIRUTA absent from the nomenclator
                ' raises an exception.
                If .IE = 1 Then
                    adr.SIRUTA = .SIRUTA
                    ' extrag administrative unit din sirsup din baza de date
                    adr.SIRSUP = _nomenclator.Tables("Administrativeunit").Select("ADMINISTRATIVEUNITID=" & _nomenclator.Tables("Locality").Select("SIRUTA=" & adr.SIRUTA)(0)("ADMINISTRATIVEUNITID").ToString)(0)("SIRUTA").ToString
                    adr.INTRAVILAN = True
                Else
                    adr.SIRSUP = .SIRUTA
                    adr.INTRAVILAN = False
                End If
                ' Street and district types are matched against DICTIONARY by their upper-cased
                ' name, with single quotes doubled for the Select filter. For example, "Strada" is
                ' looked up as "STRADA" and that row's DICTIONARYITEMCODE is stored. With no match
                ' the field is left unset.
                If .StreetType <> "" Then If _nomenclator.Tables("DICTIONARY").Select("DICTIONARYITEMNAME='" & Replace(UCase(.StreetType), "'", "''") & "'").Length > 0 Then adr.STREETTYPE = CStr(_nomenclator.Tables("DICTIONARY").Select("DICTIONARYITEMNAME='" & Replace(UCase(.StreetType), "'", "''") & "'")(0)("DICTIONARYITEMCODE"))
                adr.STREETNAME = .StreetName
                adr.POSTALNUMBER = .StreetNo
                If .DistrictType <> "" Then If _nomenclator.Tables("DICTIONARY").Select("DICTIONARYITEMNAME='" & Replace(UCase(.DistrictType), "'", "''") & "'").Length > 0 Then adr.DISTRICTTYPE = CStr(_nomenclator.Tables("DICTIONARY").Select("DICTIONARYITEMNAME='" & Replace(UCase(.DistrictType), "'", "''") & "'")(0)("DICTIONARYITEMCODE"))
                adr.DISTRICTNAME = .DistrictName
                adr.FLOOR = .FloorNo
                adr.ENTRY = .EntranceNo
                adr.APNO = .ApartmentNo
                adr.DESCRIPTION = .AddressDescription
            End With
            _cpfile.Address.AddAddressRow(adr)

            Dim imobil As cpxml.LandRow = _cpfile.Land.NewLandRow

            'inventariat = true -> imobil nou
            'inventariat = false -> imobil vechi


            If oldlandid <> 0 Then
                imobil.LANDID = oldlandid
                imobil.ISNEW = isnew
                imobil.PAPERCADNO = oldcad
                imobil.PAPERLANDBOOKNO = oldcf
                imobil.TOPONO = oldtopo
            Else
                imobil.ISNEW = CBool(cmbImmovabletype.SelectedValue)
                ' Paper numbers are taken from the text boxes only for an old immovable. For a new
                ' one they stay unset, even if the boxes still hold text.
                If Not cmbImmovabletype.SelectedValue Then
                    'inventariat = false -> imobil vechi -> trebuie introdus ocf, ccf
                    imobil.TOPONO = txtTopoNo.Text
                    imobil.PAPERCADNO = txtCadastralNumber.Text
                    imobil.PAPERLANDBOOKNO = txtLandbookNumber.Text
                End If
            End If
            If oldlandid <> 0 Then imobil.LANDID = oldlandid
            With .Filestruct
                imobil.PARCELLEGALAREA = CDbl(.TotalParcelsLarea)
                imobil.BUILDINGLEGALAREA = CDbl(.TotalBuildingsLarea)
                ' Measured area is rounded to areadecimals places, while the two legal areas are
                ' copied unrounded.
                imobil.MEASUREDAREA = Math.Round(Convert.ToDouble(.TotalParcelsMarea), areadecimals)
            End With
            imobil.ADDRESSID = adr.ADDRESSID
            ' FILEID comes from the first FileDescription row, so _cpfile must already hold one.
            imobil.FILEID = CType(_cpfile.FileDescription.Rows(0), cpxml.FileDescriptionRow).FILEID

            ' The land row is added before the buildings, parcels and points, which all copy
            ' imobil.LANDID.
            _cpfile.Land.AddLandRow(imobil)

            For i As Integer = 0 To .Filestruct.BuildingsNumber - 1
                Dim constructie As cpxml.BuildingRow = _cpfile.Building.NewBuildingRow


                constructie.BUILDINGDESTINATION = .Buildings(i).BuildDestination
                ' The building number is the file's No with every upper-case "C" removed, so "C3"
                ' gives 3. The point loop below relies on the same mapping to find the building.
                constructie.BUILDNO = CInt(Replace(.Buildings(i).No, "C", ""))

                ' Every imported building is marked legal.
                Dim isLegal As Boolean = True
                constructie.ISLEGAL = isLegal

                constructie.MEASUREDAREA = CDbl(.Buildings(i).MeasuredArea)
                constructie.NOTES = .Buildings(i).Comments

                constructie.LANDID = imobil.LANDID
                _cpfile.Building.AddBuildingRow(constructie)
            Next

            For i As Integer = 0 To .Filestruct.ParcelsNumber - 1
                Dim parcela As cpxml.ParcelRow = _cpfile.Parcel.NewParcelRow

                ' Each parcel takes the intravilan flag decided for the address.
                parcela.INTRAVILAN = adr.INTRAVILAN

                parcela.LANDID = imobil.LANDID
                parcela.NUMBER = .Parcels(i).No

                parcela.MEASUREDAREA = CDbl(.Parcels(i).MeasuredArea)
                parcela.USECATEGORY = .Parcels(i).LandUse
                parcela.NOTES = .Parcels(i).Comments

                _cpfile.Parcel.AddParcelRow(parcela)
            Next

            For i As Integer = 0 To .Filestruct.PointsNumber - 1
                Dim punct As cpxml.PointsRow = _cpfile.Points.NewPointsRow

                ' A point named "TEREN", in any letter case, belongs to the land itself. Any other
                ' name is read as a building reference: "c2" becomes "C2", then 2, and the point
                ' gets the BUILDINGID of building 2 of this land. The (0) index needs that
                ' building to exist, which BuildingsAndPointsConvert checks beforehand.
                If UCase(.Points(i).Name) = "TEREN" Then
                    punct.IMMOVABLEID = imobil.LANDID
                Else
                    punct.BUILDINGID = CType(_cpfile.Building.Select("BUILDNO=" & Replace(UCase(.Points(i).Name), "C", "") & " and LANDID=" & imobil.LANDID)(0), cpxml.BuildingRow).BUILDINGID
                End If
                punct.NO = .Points(i).No
                punct.X = .Points(i).X
                punct.Y = .Points(i).Y
                _cpfile.Points.AddPointsRow(punct)
            Next

        End With
    End Sub
    ''' <summary>
    ''' Returns True only when every building number converts to an integer and every point not
    ''' named TEREN refers to one of them. For example, buildings C1 and C2 with a point named C3
    ''' give False. With zero buildings the array is empty, so any non-TEREN point gives False. A
    ''' failed CInt throws inside the Try and also yields False.
    ''' </summary>
    Private Function BuildingsAndPointsConvert() As Boolean
        With _selectedcpfile
            Dim buildnos(.Filestruct.BuildingsNumber - 1) As Integer
            Try
                For i As Integer = 0 To .Filestruct.BuildingsNumber - 1
                    buildnos(i) = CInt(Replace(.Buildings(i).No, "C", ""))
                Next
                For i As Integer = 0 To .Filestruct.PointsNumber - 1
                    If UCase(.Points(i).Name) <> "TEREN" Then
                        If Array.IndexOf(buildnos, CInt(Replace(UCase(.Points(i).Name), "C", ""))) < 0 Then Return False
                    End If
                Next
            Catch ex As Exception
                Return False
            End Try
        End With
        Return True
    End Function
#End Region
#Region "Form"
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If CPOpenFile.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' A fresh OldCP is made for every chosen file. If loading fails the description is
            ' cleared and Next is turned off.
            _selectedcpfile = New OldCP
            txtFilePath.Text = CPOpenFile.FileName
            _selectedcpfile.Filename = CPOpenFile.FileName
            If Not _selectedcpfile.LoadFileFromDisk Then
                Me.txtCPContainer.Text = ""
                wzControl.NextEnabled = False
                Exit Sub
            End If
            Me.txtCPContainer.Text = GenerateDescription()
            wzControl.NextEnabled = True
        Else
            txtFilePath.Text = ""
            Me.txtCPContainer.Text = ""
            wzControl.NextEnabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the plain-text summary shown in txtCPContainer: the file name, whether it is an
    ''' apartment or land, the address and, for land files, the parcel and building lists.
    ''' </summary>
    Private Function GenerateDescription() As String
        With _selectedcpfile
            Dim description As String = ""
            description += .Filename & vbNewLine & vbNewLine
            If .Filestruct.IsAp Then description += "imobil tip apartament" & vbNewLine & vbNewLine Else description += "imobil tip teren" & vbNewLine & vbNewLine
            Dim bParcels As String = "PARCELE" & vbNewLine
            Dim bBuildings As String = "CONSTRUCTII" & vbNewLine

            Dim adrString As String = "ADRESA" & vbNewLine
            Dim locality As String
            Dim uatId As Integer
            Dim adminunit As String
            ' Intravilan files resolve the locality name and then its administrative unit.
            ' Extravilan files find the unit directly by SIRUTA. Every lookup is indexed with (0),
            ' so it needs a matching nomenclator row.
            If .Filestruct.IE = 1 Then
                locality = CStr(_nomenclator.Tables("LOCALITY").Select("SIRUTA=" & .Filestruct.SIRUTA)(0)("NAME"))
                uatId = CInt(_nomenclator.Tables("LOCALITY").Select("SIRUTA=" & .Filestruct.SIRUTA)(0)("ADMINISTRATIVEUNITID"))
                adminunit = CStr(_nomenclator.Tables("ADMINISTRATIVEUNIT").Select("ADMINISTRATIVEUNITID=" & uatId)(0)("NAME"))
                adrString += "UAT " & adminunit & ", Loc. " & locality & ", intravilan"
            Else
                adminunit = CStr(_nomenclator.Tables("ADMINISTRATIVEUNIT").Select("SIRUTA=" & .Filestruct.SIRUTA)(0)("NAME"))
                adrString += "UAT " & adminunit & ", extravilan"
            End If
            If .Filestruct.DistrictType <> "" Then adrString += ", " & LCase(.Filestruct.DistrictType) & " " & .Filestruct.DistrictName
            ' The street number is appended only when a street type is given, and the parcel
            ' number only when a tarla number is given.
            If .Filestruct.StreetType <> "" Then
                adrString += ", " & LCase(.Filestruct.StreetType) & " " & .Filestruct.StreetName
                If .Filestruct.StreetNo <> "" Then adrString += ", nr." & .Filestruct.StreetNo
            End If
            If RTrim(LTrim(.Filestruct.BuildNo)) <> "" Then adrString += ", bl. " & RTrim(LTrim(.Filestruct.BuildNo))
            If RTrim(LTrim(.Filestruct.EntranceNo)) <> "" Then adrString += ", sc. " & RTrim(LTrim(.Filestruct.EntranceNo))
            If RTrim(LTrim(.Filestruct.ApartmentNo)) <> "" Then adrString += ", ap. " & RTrim(LTrim(.Filestruct.ApartmentNo))
            If RTrim(LTrim(.Filestruct.TarlaNo)) <> "" Then
                adrString += ", tarla " & .Filestruct.TarlaNo
                If RTrim(LTrim(.Filestruct.ParcelNo)) <> "" Then adrString += ", parcela " & .Filestruct.ParcelNo
            End If
            If Trim(.Filestruct.AddressDescription) <> "" Then adrString += ", descriere: " + .Filestruct.AddressDescription
            description += adrString & vbNewLine & vbNewLine
            ' Apartment files list neither parcels nor buildings.
            If Not .Filestruct.IsAp Then
                For i As Integer = 0 To .Filestruct.ParcelsNumber - 1
                    bParcels += CStr(.Parcels(i).No) & " - " & .Parcels(i).LandUse & " - " & .Parcels(i).LandDestination & " - " & .Parcels(i).MeasuredArea & "mp - " & .Parcels(i).Comments & vbNewLine
                Next
                description += bParcels & vbNewLine
            End If
            If Not .Filestruct.IsAp Then
                For i As Integer = 0 To .Filestruct.BuildingsNumber - 1
                    bBuildings += .Buildings(i).No & " - " & .Buildings(i).Description & " - " & .Buildings(i).MeasuredArea & "mp - " & .Buildings(i).BuildDestination & " - " & .Buildings(i).Comments & vbNewLine
                Next
                description += bBuildings & vbNewLine
            End If
            Return description
        End With
    End Function
    ''' <summary>
    ''' Each radio handler acts only on the button that became checked. It enables the group for
    ''' that option and disables the other group.
    ''' </summary>
    Private Sub rdNewImmovable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdNewImmovable.CheckedChanged
        If rdNewImmovable.Checked Then
            grpNewImmovable.Enabled = True
            grpOverwrite.Enabled = False
        End If
    End Sub
    Private Sub rdOverwrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdOverwrite.CheckedChanged
        If rdOverwrite.Checked Then
            grpNewImmovable.Enabled = False
            grpOverwrite.Enabled = True
        End If
    End Sub
#End Region
#Region "DictionariesPopulation"
    ''' <summary>
    ''' Rebuilds the overwrite list from _cpfile.Land. The value of each entry is the land's LANDID,
    ''' which BeforeSwitchPages reads. The label numbers lands by position, so a second land that is
    ''' old reads "Imobil 2 - vechi".
    ''' </summary>
    Private Sub PopulateImmovables()
        Dim dtImmovables As New DataTable
        Dim dcID As New DataColumn("ID")
        Dim dcNumber As New DataColumn("NUMAR_TIP")
        dtImmovables.Columns.Add(dcID)
        dtImmovables.Columns.Add(dcNumber)

        Dim drImmovable As DataRow
        Dim cuNouVechi As Integer
        ' For TECH_APPROVAL and JUDICIAL_EXPERTISE, cuNouVechi is 0 and the list shows numbered
        ' technical receptions. Otherwise each land is shown as new or old.
        If _cpfile.FileDescription(0).OPERATIONTYPE = "TECH_APPROVAL" OrElse _cpfile.FileDescription(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then cuNouVechi = 0 Else cuNouVechi = 1

        ' cuNouVechi is an Integer tested as a Boolean, so 1 counts as True and 0 as False.
        If cuNouVechi Then
            For i As Integer = 0 To _cpfile.Land.Count - 1
                drImmovable = dtImmovables.NewRow
                drImmovable("ID") = CType(_cpfile.Land.Rows(i), cpxml.LandRow).LANDID
                If CType(_cpfile.Land.Rows(i), cpxml.LandRow).ISNEW Then
                    drImmovable("NUMAR_TIP") = "Imobil " + CStr(i + 1) + " - nou"
                Else
                    drImmovable("NUMAR_TIP") = "Imobil " + CStr(i + 1) + " - vechi"
                End If
                dtImmovables.Rows.Add(drImmovable)

            Next
        Else
            For i As Integer = 0 To _cpfile.Land.Count - 1
                drImmovable = dtImmovables.NewRow
                drImmovable("ID") = CType(_cpfile.Land.Rows(i), cpxml.LandRow).LANDID
                drImmovable("NUMAR_TIP") = "Receptie tehnica " + CStr(i + 1)
                dtImmovables.Rows.Add(drImmovable)

            Next
        End If

        lstImmovables.ValueMember = "ID"
        lstImmovables.DisplayMember = "NUMAR_TIP"
        lstImmovables.DataSource = dtImmovables

    End Sub
    ''' <summary>
    ''' Fills the immovable type combo with two rows. Their Boolean Valoare, True for new and False
    ''' for old, is what SelectedValue returns to the rest of the form.
    ''' </summary>
    Private Sub PopulateDictionaries()
        Dim dtImmovableType As New DataTable
        Dim drImmovableType As DataRow
        Dim dcType As New DataColumn("Tip", GetType(String))
        Dim dcValue As New DataColumn("Valoare", GetType(Boolean))
        dtImmovableType.Columns.Add(dcType)
        dtImmovableType.Columns.Add(dcValue)

        drImmovableType = dtImmovableType.NewRow
        drImmovableType("Tip") = "Imobil nou"
        drImmovableType("Valoare") = True
        dtImmovableType.Rows.Add(drImmovableType)
        drImmovableType = dtImmovableType.NewRow
        drImmovableType("Tip") = "Imobil vechi"
        drImmovableType("Valoare") = False
        dtImmovableType.Rows.Add(drImmovableType)

        cmbImmovabletype.DisplayMember = "Tip"
        cmbImmovabletype.ValueMember = "Valoare"
        cmbImmovabletype.DataSource = dtImmovableType
        ' Clearing the selection forces the user to choose a type, which BeforeSwitchPages checks.
        cmbImmovabletype.SelectedIndex = -1

    End Sub
    Private Sub cmbImmovabletype_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImmovabletype.SelectedValueChanged
        ' SelectedValue is Nothing while no row is selected, and then the boxes are left as they
        ' are. A new immovable needs no paper numbers, so its boxes are disabled; ConvertCPToCPXML
        ' does not read them in that case.
        If Not IsNothing(cmbImmovabletype.SelectedValue) Then
            If cmbImmovabletype.SelectedValue = True Then
                txtCadastralNumber.Enabled = False
                txtLandbookNumber.Enabled = False
                txtTopoNo.Enabled = False
            Else
                txtCadastralNumber.Enabled = True
                txtLandbookNumber.Enabled = True
                txtTopoNo.Enabled = True
            End If
        End If


    End Sub
#End Region

    ''' <summary>
    ''' By the time Finish is reached, ConvertCPToCPXML has already run when the choice page was
    ''' left. OK tells the caller that the import took place.
    ''' </summary>
    Private Sub wzControl_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles wzControl.Finish
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub wpWelcome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wpWelcome.Click

    End Sub
End Class
