Imports System.Reflection
Imports GenerareCP.Tests.MainFormHelper

''' <summary>
''' The jobs of the main window as the start makes it, each through its menu items and buttons,
''' with the dialogs answered as a user would; then the rules they rest on.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' A scratch folder shared by every test. Tests delete or overwrite their files in it, so a run
    ''' never depends on leftovers.
    ''' </summary>
    Private Shared ReadOnly Tmp As String = Path.Combine(Path.GetTempPath(), "StartTests")
    ''' <summary>The path a file dialog gets.</summary>
    Private Shared FileToChoose As String

    ''' <summary>
    ''' The folder is created before every test; CreateDirectory leaves an existing folder as it is.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Tmp)
    End Sub

    ''' <summary>Fills each dialog as a user would and presses its Ok; a message box gets Yes (or OK).</summary>
    Private Shared Function Reply(ByVal d As Form) As DialogResult
        ' The dispatch goes by type name, so Mono's DialogForm and MessageBoxForm are matched
        ' without referencing their types.
        Select Case d.GetType().Name
            Case "frmImobil"
                With CType(d, frmImobil)
                    ' False picks the old immovable type, which later shows as "Imobil 1 - vechi".
                    .cmbImmovabletype.SelectedValue = False
                    .txtCadastralNumber.Text = "1234"
                    .cmdOk.PerformClick()
                End With
            Case "frmAdresa"
                With CType(d, frmAdresa)
                    ' These selections produce the address text that the tests compare against.
                    .cmbCounty.SelectedValue = 10
                    .cmbAdministrativeUnit.SelectedValue = 1017
                    .cmbLocality.SelectedValue = 1053
                    .chkIntravilan.Checked = True
                    .cmbStreetType.SelectedValue = "Strada"
                    ' A building's address gets a different street, so the tests can tell it from
                    ' the land's.
                    .txtStreetName.Text = If(Owner(d) = "frmCladire", "Noua", "Lalelelor")
                    .txtPostalNumber.Text = "7"
                    .cmdOk.PerformClick()
                End With
            Case "frmPerson"
                With CType(d, frmPerson)
                    .txtFirstName.Text = "Ionescu"
                    .txtLastName.Text = "Maria"
                    .txtIDCODE.Text = "2800101010017"
                    ' cmdAddress opens frmAdresa as a nested dialog; Answer still sees it, because
                    ' replies run outside the timer's Tick.
                    .cmdAddress.PerformClick()
                    .cmdOk.PerformClick()
                End With
            Case "frmActe"
                With CType(d, frmActe)
                    .txtDeedNumber.Text = "12"
                    ' The date is typed as day.month.year, and the tests read it back as 2 January
                    ' 2020.
                    .txtDeedDate.Text = "02.01.2020"
                    .cmbDeedType.SelectedValue = "NOTARIAL_DEED"
                    .txtDeedAuthority.Text = "Notar"
                    .cmdOk.PerformClick()
                End With
            Case "frmParcela"
                With CType(d, frmParcela)
                    .txtMeasuredArea.Text = "1200"
                    .cmbUseCategory.SelectedValue = "CC"
                    .cmdOk.PerformClick()
                End With
            Case "frmCladire"
                With CType(d, frmCladire)
                    .txtBuildNo.Text = "C1"
                    .txtMeasuredArea.Text = "100"
                    .cmbDestCode.SelectedValue = "CL"
                    .txtIUNo.Text = "1"
                    .txtNotes.Text = "casa"
                    ' The building's own address dialog is answered through the frmAdresa case
                    ' with the "Noua" street.
                    .cmdBuildAddress.PerformClick()
                    .cmdOk.PerformClick()
                End With
            Case "frmApartament"
                With CType(d, frmApartament)
                    .txtApNo.Text = "1"
                    .txtSupUtila.Text = "50"
                    .txtNotes.Text = "ap"
                    .cmdOk.PerformClick()
                End With
            Case "frmPartiComune"
                With CType(d, frmPartiComune)
                    ' The first common-part type is the one the tests read back as "acoperis, ".
                    .lstCommonPartType.SelectedIndex = 0
                    .cmdAddSelected.PerformClick()
                    .cmdOk.PerformClick()
                End With
            Case "frmApproval"
                With CType(d, frmApproval)
                    .txtTechBeneficiary.Text = "Primaria"
                    .txtTechExecutant.Text = "SC Topo"
                    .txtTechName.Text = "Drum"
                    .txtTechPurpose.Text = "Receptie"
                    .txtTechApprovalNo.Text = "5"
                    .cmbTechIssuedBy.SelectedValue = "OCPI"
                    .dtTechApprovalDate.Text = "03.04.2021"
                    .cmdOk.PerformClick()
                End With
            Case "DialogForm"
                ' A file dialog gets FileToChoose. ChooseFile presses the accept button itself and
                ' returns None.
                Return ChooseFile(d, FileToChoose)
            Case "MessageBoxForm"
                ' A box offering Yes is answered Yes; any other gets OK.
                Return If(d.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Yes"), DialogResult.Yes, DialogResult.OK)
            Case Else
                ' Every other modal form is cancelled.
                Return DialogResult.Cancel
        End Select
        ' Each dialog handled above closed itself through its Ok button, so Answer must not set a
        ' result.
        Return DialogResult.None
    End Function

    ''' <summary>
    ''' Returns the owner's type name, or "" when the dialog has no owner.
    ''' </summary>
    Private Shared Function Owner(ByVal d As Form) As String
        Return If(d.Owner Is Nothing, "", d.Owner.GetType().Name)
    End Function

    ''' <summary>
    ''' A click run under Answer with Reply, returning the titles and messages seen in order.
    ''' </summary>
    Private Shared Function Click(ByVal item As ToolStripItem) As List(Of String)
        Return Answer(Sub() item.PerformClick(), AddressOf Reply)
    End Function

    Private Shared Function Click(ByVal button As Button) As List(Of String)
        Return Answer(Sub() button.PerformClick(), AddressOf Reply)
    End Function

    ''' <summary>SampleFile as an update of one old immovable, shown through Redesenare.</summary>
    Private Shared Function OpenSample() As frmMain
        ' Open clears _cpfile, so the sample is put in place afterwards and drawn through
        ' Redesenare. Tab 1 holds the immovables.
        Dim f As frmMain = Open()
        _cpfile = SampleFile.Make()
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        f.RedesenareToolStripMenuItem.PerformClick()
        f.tabPrincipal.SelectedIndex = 1
        Return f
    End Function

    Private Shared Function SampleOnDisk(ByVal name As String) As String
        Dim cp As CPXML = SampleFile.Make()
        cp.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        ' The sample goes to disk so it can be passed at start or picked in a file dialog.
        cp.WriteXml(Path.Combine(Tmp, name))
        Return Path.Combine(Tmp, name)
    End Function

    Private Shared Function Coords(ByVal f As frmMain) As DataGridView
        ' dgCoords is not public, so it is read by reflection.
        Return CType(GetType(frmMain).GetProperty("dgCoords", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataGridView)
    End Function

    Private Shared Function Entities(ByVal f As frmMain) As String
        ' The entity list is joined with "|" so a single string comparison checks all of it.
        Return String.Join("|", f.lstEntities.Items.Cast(Of Object))
    End Function

    ''' <summary>Types text into a box as a user does, key up included.</summary>
    Private Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        ' The box's KeyUp handlers run as after a real key, which is what stores the typed legal
        ' areas into the land.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.D0)})
    End Sub

    Private Shared Function WorkNumber() As String
        ' Open writes 7; each successful Save As increments it.
        Return Xml.Linq.XElement.Load(Path.Combine(Application.StartupPath, "config.xml")).Element("NumarLucrare").Value.Trim
    End Function

    <Fact>
    Public Sub Start_FirstAsksNameAndSeries_LaterGoesStraightToANewFile()
        Dim f As frmMain = Nothing
        ' Empty name and series make the start open Optiuni, and the reply fills it.
        Dim seen As List(Of String) = Answer(Sub() f = Open("", ""),
            Function(d)
                Dim o As frmOptions = CType(d, frmOptions)
                o.txtLicensedName.Text = "Ana Pop"
                o.txtLicenseNumber.Text = "B-9"
                o.cmdOk.PerformClick()
                Return DialogResult.None
            End Function)
        ' Exactly one dialog showed.
        Assert.Equal({"Optiuni"}, seen)
        Assert.Equal("B-9", f.txtLicenseNumber.Text)
        ' The series entered is written back to config.xml.
        Assert.Contains("<SerieAutorizat>B-9</SerieAutorizat>", File.ReadAllText(Path.Combine(Application.StartupPath, "config.xml")))
        ' With a name and series in config, the start asks nothing and opens an empty file whose
        ' operation matches the combo.
        f = Open()
        Assert.Equal("Ion Popescu", f.txtLicensedName.Text)
        Assert.DoesNotContain("{1}", f.Text)
        Assert.Equal(0, _cpfile.Land.Count)
        Assert.Equal(f.cmbOperationType.SelectedValue, _cpfile.FileDescription(0).OPERATIONTYPE)
        Assert.False(f.tabOptions.Enabled)
        ' A .cpxml given to the start is opened.
        Dim given As String = SampleOnDisk("dat.cpxml")
        ' A path given as the first argument is opened at start, and the window title ends with
        ' it.
        f = Open(cpxml:=given)
        Assert.EndsWith(" - " & given, f.Text)
        Assert.Equal("Imobil 1 - vechi", f.lstImmovables.Text)
    End Sub

    <Fact>
    Public Sub Persons_WithTheirAddress_AndDeeds()
        Dim f As frmMain = Open()
        ' The person dialog comes first, then its nested address dialog.
        Assert.Equal({"Introducere/Editare Titular/Persoana", "Adauga/Editeaza adresa"}, Click(f.btAddPerson))
        Assert.Equal("Maria", f.dgPersons.Rows(0).Cells(2).Value)
        Assert.Equal("judet Alba, UAT Alba Iulia, localitate Oarda, strada Lalelelor, nr. 7", frmMain.ShowAddress(_cpfile.Address.FindByADDRESSID(_cpfile.Person(0).ADDRESSID)))
        Click(f.btAddDeed)
        Assert.Equal(New Date(2020, 1, 2), _cpfile.Deed(0).DEEDDATE)
        f.dgDeeds.Rows(0).Selected = True
        ' With the first deed row selected, btEditDeed opens it in frmActe. Changing its number
        ' edits it in place, so one deed remains.
        Answer(Sub() f.btEditDeed.PerformClick(), Function(d)
                                                     CType(d, frmActe).txtDeedNumber.Text = "13"
                                                     CType(d, frmActe).cmdOk.PerformClick()
                                                     Return DialogResult.None
                                                 End Function)
        Assert.Equal("13", f.dgDeeds.Rows(0).Cells(0).Value)
        Assert.Equal(1, _cpfile.Deed.Count)
    End Sub

    <Fact>
    Public Sub Immovable_WithAddress_Parcel_BuildingWithItsAddress_Unit_CommonParts_LegalAreas()
        Dim f As frmMain = Open()
        f.tabPrincipal.SelectedIndex = 1
        ' The operation is chosen before the immovable is added.
        f.cmbOperationType.SelectedValue = "FIRST_REGISTRATION_UI"
        Click(f.btAddImmovable)
        Assert.Equal("Imobil 1 - vechi", f.lstImmovables.Text)
        ' The new land becomes the current one and enables the option tabs.
        Assert.Equal(_cpfile.Land(0).LANDID, f.currentlandid)
        Assert.True(f.tabOptions.Enabled)
        f.tabOptions.SelectedIndex = 1
        ' Lets the queued messages of the tab switch run before the tab's buttons are clicked.
        Application.DoEvents()
        Click(f.cmdImmAddress)
        Assert.Equal("judet Alba, UAT Alba Iulia, localitate Oarda, strada Lalelelor, nr. 7", f.txtAddress.Text)
        Click(f.btAddParcel)
        ' The parcel total comes from the 1200 entered in frmParcela.
        Assert.Equal("1200", f.txtTotalParcelsArea.Text)
        ' The new building starts from a copy of the land's address, which its own button edits.
        Assert.Equal({"Introducere/editare constructii", "Adauga/Editeaza adresa"}, Click(f.btAddBuilding))
        Assert.Equal("C1", f.dgBuildings.Rows(0).Cells(0).Value)
        Assert.Equal("100", f.txtTotalBuildingsArea.Text)
        ' The building holds its own address row, edited to "Noua", while the land keeps
        ' "Lalelelor".
        Assert.Equal("Noua", _cpfile.Address.FindByADDRESSID(_cpfile.Building(0).ADDRESSID).STREETNAME)
        Assert.Equal("Lalelelor", _cpfile.Address.FindByADDRESSID(_cpfile.Land(0).ADDRESSID).STREETNAME)
        ' Only the key-up in Type makes the legal areas reach the land row.
        Type(f.txtLegalParcelsArea, "1150")
        Type(f.txtLegalBuildingsArea, "90")
        Assert.Equal(1150, _cpfile.Land(0).PARCELLEGALAREA)
        Assert.Equal(90, _cpfile.Land(0).BUILDINGLEGALAREA)
        f.tabOptions.SelectedIndex = 2
        ' A building must be selected before its unit and common parts are added.
        f.lstBuildings.SelectedIndex = 0
        Click(f.btAddIndUnit)
        Assert.Equal(1, f.dgIndividualUnit.Rows.Count)
        Assert.Equal("1", _cpfile.IU(0).APNO)
        Click(f.btEditCommonParts)
        Assert.Equal("acoperis, ", f.txtCommonParts.Text)
    End Sub

    <Fact>
    Public Sub TechnicalApproval_OneWorkWithItsDescription()
        Dim f As frmMain = Open()
        f.tabPrincipal.SelectedIndex = 1
        ' This operation relabels the immovables group for technical approvals.
        f.cmbOperationType.SelectedValue = "TECH_APPROVAL"
        Assert.Equal("Lista receptii tehnice", f.grpImmovable.Text)
        ' Adding an approval opens no dialog.
        Assert.Empty(Click(f.btAddImmovable))
        Assert.Equal("Receptie tehnica 1", f.lstImmovables.Text)
        f.tabOptions.SelectedIndex = 1
        Application.DoEvents()
        ' The approval's fields appear on the main window, with the issuer shown as its code.
        Click(f.cmdEditApproval)
        Assert.Equal("Primaria", f.txtTechBeneficiary.Text)
        Assert.Equal("03.04.2021", f.txtTechApprovalDate.Text)
        Assert.Equal("OCPI", f.txtTechIssuedBy.Text)
        Assert.Equal("OCPI", _cpfile.Approval(0).APPROVALISSUEDBY)
    End Sub

    <Fact>
    Public Sub Person_WithACNP_IsAdded_WhileAnotherHasNoIDCODE()
        Dim f As frmMain = Open()
        ' A person whose IDCODE is null after being added; adding a second person must not fail on
        ' it.
        _cpfile.Person.AddPersonRow(Nothing, "Ion", True, "Pop", "", "", "", "RO", "", "", "", "", "", "", _cpfile.FileDescription(0)).SetIDCODENull()
        Dim failed As Exception = Nothing
        Answer(Sub() f.btAddPerson.PerformClick(),
               Function(d)
                   Try
                       ' Exceptions in the reply are caught here, because BeginInvoke would
                       ' otherwise raise them on the UI thread.
                       Return Reply(d)
                   Catch ex As Exception ' thrown inside BeginInvoke: kept here, the dialog closed
                       failed = ex
                       Return DialogResult.Cancel
                   End Try
               End Function)
        Assert.Null(failed)
        Assert.Equal(2, _cpfile.Person.Count)
    End Sub

    <Fact>
    Public Sub LandWithoutLandBookNumber_AndApprovalWithoutIssuer_AreShownAndOpenForEditing()
        Dim failed As Exception = Nothing ' thrown in a form's Load: kept here, not shown in a dialog
        ' Records any exception raised while a form loads instead of showing it.
        Dim keep As Threading.ThreadExceptionEventHandler = Sub(s, e) failed = e.Exception
        AddHandler Application.ThreadException, keep
        Try
            Dim f As frmMain = OpenSample()
            ' The land has a cadastral number but a null land-book number, and the redraw must
            ' still show the number.
            _cpfile.Land(0).PAPERCADNO = "55"
            _cpfile.Land(0).SetPAPERLANDBOOKNONull()
            f.RedesenareToolStripMenuItem.PerformClick()
            Assert.Equal("55", f.txtCadastralNumber.Text)
            ' Show runs Load without blocking, so no timer is needed to answer the form.
            Dim land As New frmImobil With {._currentland = _cpfile.Land(0)} ' as btEditImmovable opens it
            land.Show(f)
            Assert.Null(failed)
            ' The sample's land has ISNEW False, so the form shows "Imobil vechi".
            Assert.Equal("55|Imobil vechi", land.txtCadastralNumber.Text & "|" & land.cmbImmovabletype.Text)
            land.Close()

            f = Open()
            f.tabPrincipal.SelectedIndex = 1
            f.cmbOperationType.SelectedValue = "TECH_APPROVAL"
            Click(f.btAddImmovable)
            f.tabOptions.SelectedIndex = 1
            Application.DoEvents()
            Click(f.cmdEditApproval)
            ' A null issuer must survive the redraw and the dialog's Load, which leaves the combo
            ' with no selection (-1).
            _cpfile.Approval(0).SetAPPROVALISSUEDBYNull()
            f.RedesenareToolStripMenuItem.PerformClick()
            Assert.Equal("Primaria", f.txtTechBeneficiary.Text)
            Dim approval As New frmApproval With {._currentapproval = _cpfile.Approval(0)} ' as cmdEditApproval opens it
            approval.Show(f)
            Assert.Null(failed)
            Assert.Equal("-1|03.04.2021", approval.cmbTechIssuedBy.SelectedIndex & "|" & approval.dtTechApprovalDate.Text)
            approval.Close()
        Finally
            ' Removed in Finally so later tests' thread exceptions are not recorded here.
            RemoveHandler Application.ThreadException, keep
        End Try
    End Sub

    ''' <summary>Enters a ring in the coordinates grid of the selected entity and saves it.</summary>
    Private Shared Sub EnterRing(ByVal f As frmMain, ByVal ParamArray xy As Double())
        ' Puts the grid in edit mode for the selected entity. The rows leave the point number
        ' empty, and btDelEntity saves while editing.
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        For k As Integer = 0 To xy.Length - 1 Step 2
            Coords(f).Rows.Add(Nothing, xy(k), xy(k + 1))
        Next
        Click(f.btDelEntity)
    End Sub

    <Fact>
    Public Sub Coordinates_OfLandAndBuilding_AddViewEditSaveDelete()
        Dim f As frmMain = Open()
        f.tabPrincipal.SelectedIndex = 1
        Click(f.btAddImmovable)
        f.tabOptions.SelectedIndex = 1
        Application.DoEvents()
        Click(f.btAddBuilding)
        f.tabOptions.SelectedIndex = 0
        f.lstEntities.SelectedIndex = 0
        ' The land is 40 x 30 = 1200 and the building 10 x 10 = 100.
        EnterRing(f, 400000, 500000, 400040, 500000, 400040, 500030, 400000, 500030)
        f.lstEntities.SelectedIndex = 1
        EnterRing(f, 400010, 500010, 400020, 500010, 400020, 500020, 400010, 500020)
        Assert.Equal("Teren    - 1200 mp|C1       - 100 mp", Entities(f))
        Assert.Equal(2, f.VIEWMAP.Elements.Count)
        ' Point 2 of the land moves 10 m north: the trapezoid measures 1350 mp.
        f.lstEntities.SelectedIndex = 0
        ' The grid shows X as text with three decimals.
        Assert.Equal("400040.000", Coords(f).Rows(1).Cells(1).Value)
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        ' The sides become 50 and 40 with a height of 30, so (50 + 40) / 2 x 30 = 1350.
        Coords(f).Rows(1).Cells(1).Value = 400050.0
        Click(f.btDelEntity)
        Assert.Equal(1350, _cpfile.Land(0).MEASUREDAREA)
        Assert.Equal("Teren    - 1350 mp|C1       - 100 mp", Entities(f))
        f.lstEntities.SelectedIndex = 1
        ' Outside editing, btDelEntity deletes after a confirmation, which Reply answers Yes.
        Assert.Equal({"Informatie: Sunteti sigur ca vreti sa stergeti coordonatele constructiei C1       - 100 mp ?"}, Click(f.btDelEntity))
        ' C1 stays in the list, without an area.
        Assert.Equal("Teren    - 1350 mp|C1 ", Entities(f))
        ' Only the land's four points remain.
        Assert.Equal(4, _cpfile.Points.Count)
    End Sub

    ''' <summary>A new immovable with the coordinates of its land open for editing.</summary>
    Private Shared Function EditNewLand() As frmMain
        Dim f As frmMain = Open()
        f.tabPrincipal.SelectedIndex = 1
        Click(f.btAddImmovable)
        f.lstEntities.SelectedIndex = 0
        ' Leaves the grid in edit mode for the new land.
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        Return f
    End Function

    ''' <summary>Types text into a cell of the coordinates grid as the keys do; False when the grid refuses it.</summary>
    Private Shared Function TypeInto(ByVal f As frmMain, ByVal row As Integer, ByVal col As Integer, ByVal text As String) As Boolean
        ' The cell is made current and edited through its editing control; EndEdit returns False
        ' when validation refuses the text.
        Coords(f).CurrentCell = Coords(f).Rows(row).Cells(col)
        Coords(f).BeginEdit(True)
        Coords(f).EditingControl.Text = text
        Return Coords(f).EndEdit()
    End Function

    <Fact>
    Public Sub Coordinates_TypedPoints_AreNumberedAndSavedSo()
        Dim f As frmMain = EditNewLand()
        Dim xy As String() = {"400000", "500000", "400040", "500000", "400040", "500030"}
        For k As Integer = 0 To xy.Length - 1 Step 2
            ' Each typed row is committed, and a new empty row follows it.
            Dim row As Integer = Coords(f).NewRowIndex
            TypeInto(f, row, 1, xy(k))
            TypeInto(f, row, 2, xy(k + 1))
        Next
        ' The first column is numbered by the grid as 1, 2, 3.
        Assert.Equal({1, 2, 3}, Coords(f).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value))
        Coords(f).CurrentCell = Coords(f).Rows(3).Cells(1) ' Enter after the last point
        ' Only the three filled rows are saved, not the empty row holding the current cell.
        Click(f.btDelEntity)
        Assert.Equal({"1", "2", "3"}, _cpfile.Points.Cast(Of CPXML.PointsRow).Select(Function(p) p.NO))
        ' A right triangle with legs 40 and 30: 40 x 30 / 2 = 600.
        Assert.Equal(600, _cpfile.Land(0).MEASUREDAREA)
        ' Edited again, the grid holds the three points and a new row after them.
        f.lstEntities.SelectedIndex = 0
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        ' The reloaded points take rows 0 to 2, so the new row is index 3.
        Assert.Equal(3, Coords(f).NewRowIndex)
    End Sub

    <Fact>
    Public Sub Coordinates_ANonNumericValue_IsRefusedWithAMessage()
        Dim f As frmMain = EditNewLand()
        Dim kept As Boolean
        ' The point has no number yet, hence the double space in the message.
        Assert.Equal({"Informatie: Valoarea introdusa pentru coordonata X a punctului  nu este o valoare numerica."},
                     Answer(Sub() kept = TypeInto(f, 0, 1, "abc"), AddressOf Reply))
        Assert.False(kept)
        ' The refused text is not kept in the cell.
        Assert.Null(Coords(f).Rows(0).Cells(1).Value)
    End Sub

    <Fact>
    Public Sub OpenFile_SaveAsWritesAndCountsTheWorkOnlyWhenValid_NewFileSavesBackToIt()
        Dim opened As String = SampleOnDisk("deschis.cpxml")
        Dim f As frmMain = Open()
        FileToChoose = opened
        ' The file dialog is answered with FileToChoose.
        Click(f.DeschideFisierToolStripMenuItem)
        Assert.EndsWith(" - " & opened, f.Text)
        Assert.Equal("Imobil 1 - vechi", f.lstImmovables.Text)
        Assert.Equal(1, f.dgPersons.Rows.Count)
        Assert.Equal("Teren    - 1200 mp|C1       - 100 mp", Entities(f))
        ' A file the schema refuses (the person twice) leaves the open file's data in place.
        FileToChoose = Path.Combine(Tmp, "refuzat.cpxml")
        ' A second Person element reusing PERSONID 1 makes the schema refuse the file. The refusal
        ' is the second item seen, after the dialog's title.
        File.WriteAllText(FileToChoose, Replace(File.ReadAllText(opened), "</Person>", "</Person><Person><PERSONID>1</PERSONID></Person>"))
        Assert.StartsWith("Validare schema CP: ", Click(f.DeschideFisierToolStripMenuItem)(1))
        ' The open file's single person remains.
        Assert.Equal(1, _cpfile.Person.Count)

        FileToChoose = Path.Combine(Tmp, "copie.cpxml")
        ' Deleting the target first means no overwrite question, so only "Save As" shows.
        File.Delete(FileToChoose)
        Assert.Equal({"Save As"}, Click(f.SalveazaCaToolStripMenuItem))
        Assert.Contains("<FILENAME>copie.cpxml</FILENAME>", File.ReadAllText(FileToChoose))
        ' A valid save advances the work number from 7 to 8.
        Assert.Equal("8", WorkNumber())

        ' Without deeds the validation list shows and nothing is written.
        _cpfile.Deed.Clear()
        File.Delete(FileToChoose)
        Dim list As ListView = Nothing
        ' The reply records the validation list and closes it with OK; nothing is written and the
        ' number stays 8.
        Answer(Sub() f.SalveazaCaToolStripMenuItem.PerformClick(), Function(d)
                                                                     list = CType(d, frmSalvare).lstErrors
                                                                     Return DialogResult.OK
                                                                 End Function)
        Assert.Equal("Nu sunt introduse acte juridice.", list.Items(0).SubItems(1).Text)
        Assert.False(File.Exists(FileToChoose))
        Assert.Equal("8", WorkNumber())
        ' Fisier nou, Yes: the refused save keeps the work.
        Click(f.FisierNouToolStripMenuItem)
        Assert.Equal(1, _cpfile.Land.Count)

        ' Fisier nou on the saved file: Yes writes it back where it is, then the window is empty.
        _cpfile.Deed.AddDeedRow("12", New Date(2020, 1, 2), "NOTARIAL_DEED", "Notar", _cpfile.FileDescription(0))
        _cpfile.Land(0).PAPERCADNO = "777"
        ' The two messages, in order, are the save question and the saved path.
        Assert.Equal({"Generare CP: Salvati modificarile curente ?", "Generare CP: Fisierul a fost salvat in locatia " & FileToChoose}, Click(f.FisierNouToolStripMenuItem))
        Assert.Contains("<PAPERCADNO>777</PAPERCADNO>", File.ReadAllText(FileToChoose))
        Assert.Equal(0, _cpfile.Land.Count)
        Assert.Equal(0, f.lstImmovables.Items.Count)
        ' The empty window's title carries no path.
        Assert.DoesNotContain(" - ", f.Text)
    End Sub

    <Fact>
    Public Sub FisierNou_ANameTooLongToSave_KeepsTheWork()
        Dim f As frmMain = Open()
        _cpfile = SampleFile.Make()
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        ' Shows the replaced file before Fisier nou is used.
        f.RefreshAll()
        ' A 256-character file name, which the save does not write.
        FileToChoose = Path.Combine(Tmp, New String("a"c, 250) & ".cpxml")
        Assert.Contains("Save As", Click(f.FisierNouToolStripMenuItem))
        Assert.Equal(1, _cpfile.Land.Count)
    End Sub

    <Fact>
    Public Sub OptionsSettings_ChangeTheSeriesAndWorkNumber()
        Dim f As frmMain = Open()
        ' The reply edits the dialog and presses Ok itself, so Answer returns None.
        Answer(Sub() f.SetariToolStripMenuItem.PerformClick(), Function(d)
                                                                 CType(d, frmOptions).txtLicenseNumber.Text = "X-1"
                                                                 CType(d, frmOptions).txtWorkNumber.Text = "12"
                                                                 CType(d, frmOptions).cmdOk.PerformClick()
                                                                 Return DialogResult.None
                                                             End Function)
        Assert.Equal("X-1", f.txtLicenseNumber.Text)
        ' The work counter follows the value entered.
        Assert.Equal(12, f.intFisierCounter)
        Assert.Equal("12", WorkNumber())
    End Sub

    <Fact>
    Public Sub OptionsSettings_EveryDelimiterDeleted_SavesAndOpensAgain()
        Dim f As frmMain = Open()
        Dim listed As New List(Of Integer)
        ' The first pass sees the three delimiters from config and clears them; the second checks
        ' that the dialog opens with none.
        For i As Integer = 1 To 2
            Answer(Sub() f.SetariToolStripMenuItem.PerformClick(), Function(d)
                                                                     listed.Add(CType(d, frmOptions).lstDelimiters.Items.Count)
                                                                     CType(d, frmOptions).lstDelimiters.Items.Clear()
                                                                     CType(d, frmOptions).cmdOk.PerformClick()
                                                                     Return DialogResult.None
                                                                 End Function)
        Next
        Assert.Equal({3, 0}, listed)
        ' The emptied list is what the settings keep.
        Assert.Empty(_setari.Delimitatori)
    End Sub

    <Fact>
    Public Sub OperationType_AcceptedWhenTheFileFits_RefusedAndRestoredWhenNot()
        Dim f As frmMain = OpenSample()
        f.cmbOperationType.SelectedValue = "FIRST_REGISTRATION_UI"
        Assert.Equal("FIRST_REGISTRATION_UI", _cpfile.FileDescription(0).OPERATIONTYPE)
        Assert.Equal("Lista imobile", f.grpImmovable.Text)
        ' The file holds an old land, so the change is refused with one message.
        Dim seen As List(Of String) = Answer(Sub() f.cmbOperationType.SelectedValue = "TECH_APPROVAL", AddressOf Reply)
        Assert.Equal({"Validare operatiune: Pentru operatiunea de 'Receptie tehnica' trebuie folosit fisier nou."}, seen)
        ' The combo is set back and the file's operation is unchanged.
        Assert.Equal("FIRST_REGISTRATION_UI", f.cmbOperationType.SelectedValue)
        Assert.Equal("FIRST_REGISTRATION_UI", _cpfile.FileDescription(0).OPERATIONTYPE)
        Assert.Equal("Lista imobile", f.grpImmovable.Text)
    End Sub

    <Fact>
    Public Sub Redraw_InvertXY_About_AndTheImportWizardsOverTheWindow()
        Dim f As frmMain = OpenSample()
        Assert.Equal({"I1- Teren", "I1- C1"}, f.VIEWMAP.Elements.Cast(Of PolygonGDI).Select(Function(p) p.Name))
        ' Land point 2, at (40, 0), becomes (0, 40) both in the file and on the map.
        f.InverseazaXToolStripMenuItem.PerformClick()
        Assert.Equal({0.0, 40.0}, {_cpfile.Points(1).X, _cpfile.Points(1).Y})
        Assert.Equal(40, CType(f.VIEWMAP.Elements(0), PolygonGDI).Points(1).Y)
        Dim owners As New List(Of String)
        Dim seen As List(Of String) = Answer(
            Sub()
                ' All three dialogs open within one step; Reply cancels each in turn.
                f.DespreToolStripMenuItem.PerformClick()
                f.ImportCPV1ToolStripMenuItem.PerformClick()
                f.ImportDXFToolStripMenuItem.PerformClick()
            End Sub,
            Function(d)
                owners.Add(Owner(d))
                If TypeOf d Is frmAbout Then owners.Add(CType(d, frmAbout).lblProduct.Text)
                Return DialogResult.Cancel
            End Function)
        Assert.Equal({"Despre", "Importa CP v 1.0", "Import din fisier DXF"}, seen)
        ' Each dialog is owned by frmMain, and About shows the assembly version to three parts.
        Assert.Equal({"frmMain", "Generare CP" & vbCrLf & "Versiunea " & GetType(frmMain).Assembly.GetName().Version.ToString(3), "frmMain", "frmMain"}, owners)
    End Sub

    '--- The rules the jobs rest on ---

    ''' <summary>
    ''' The combo holds op, the file was made for fileOp and holds lands (N new, O old); message
    ''' boxes are answered Yes. The result and the messages seen.
    ''' </summary>
    <Theory>
    <InlineData("TECH_APPROVAL", "UPDATE_DATA_LAND", "O", False, False, True, False, "Pentru operatiunea de 'Receptie tehnica' trebuie folosit fisier nou.")>
    <InlineData("TECH_APPROVAL", "TECH_APPROVAL", "N", True, True, False, False, "Nu puteti avea mai mult de o receptie tehnica pentru operatiunea cadastrala selectata.")>
    <InlineData("JUDICIAL_EXPERTISE", "TECH_APPROVAL", "N", False, True, True, True, "")>
    <InlineData("FIRST_REGISTRATION", "UPDATE_DATA_LAND", "NO", False, True, True, True, "Imobilele pentru operatiunea cadastrala selectata trebuie sa fie noi.|Vreti sa schimbati tipul imobilului/imobilelor in NOU pentru a schimba operatiunea cadastrala ?")>
    <InlineData("FIRST_REGISTRATION", "FIRST_REGISTRATION", "", True, False, False, False, "Imobilul pentru operatiunea cadastrala selectata trebuie sa fie nou.")>
    <InlineData("FIRST_REGISTRATION_UI", "FIRST_REGISTRATION_UI", "O", True, False, False, False, "Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.")>
    <InlineData("DISMEMBER", "DISMEMBER", "ON", True, False, False, False, "Nu puteti adauga mai mult de 1 imobil VECHI pentru operatiunea cadastrala selectata.")>
    <InlineData("AMALGAMATION", "AMALGAMATION", "NN", False, True, True, False, "Nu puteti avea mai mult de 1 imobil NOU pentru operatiunea cadastrala selectata.")>
    <InlineData("UPDATE_DATA_LAND", "UPDATE_DATA_LAND", "", True, False, False, True, "")>
    <InlineData("RECTIFY_BOUNDARIES", "TECH_APPROVAL", "N", False, True, True, False, "CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.")>
    Public Sub CheckbyOperation_Branches(ByVal op As String, ByVal fileOp As String, ByVal lands As String, ByVal addimm As Boolean, ByVal isnew As Boolean, ByVal changeop As Boolean, ByVal expected As Boolean, ByVal messages As String)
        ' _cpfile is cleared before the combo change, and the file under test is built only
        ' afterwards.
        Dim f As frmMain = Open()
        _cpfile = Nothing
        f.cmbOperationType.SelectedValue = op
        _cpfile = New CPXML
        Dim fd As CPXML.FileDescriptionRow = _cpfile.FileDescription.AddFileDescriptionRow("t", "1", fileOp, "", "")
        ' 'N' adds a new land and any other letter an old one; "" adds none.
        For Each c As Char In lands
            _cpfile.Land.AddLandRow("", "", "1", Nothing, 100, 100, c = "N"c, fd, 100)
        Next
        Dim result As Boolean
        ' Messages are answered Yes, which for FIRST_REGISTRATION agrees to change the lands.
        Dim seen As List(Of String) = Answer(Sub() result = f.CheckbyOperation(addimm, isnew, changeop), AddressOf Reply)
        Assert.Equal(expected, result)
        ' The "title: " prefix is cut from each message, and the rest are joined with "|".
        Assert.Equal(messages, String.Join("|", seen.Select(Function(s) s.Substring(s.IndexOf(": ") + 2))))
        ' After the Yes, no old land may remain.
        If op = "FIRST_REGISTRATION" AndAlso changeop Then Assert.Empty(_cpfile.Land.Select("ISNEW = FALSE"))
    End Sub

    <Fact>
    Public Sub AddressText_FromTheNomenclators()
        Open()
        ' Every part of the address that is filled appears in the text, in the order shown.
        Dim a As CPXML.AddressRow = _cpfile.Address.AddAddressRow("1017", "1053", True, "Cartier", "Ampoi", "Strada", "Lalelelor", "7", "B2", "A", "3", "12", "510001", "langa scoala", "T1")
        Assert.Equal("judet Alba, UAT Alba Iulia, localitate Oarda, cartier Ampoi, strada Lalelelor, nr. 7, Cod postal 510001, tronson T1, bl. B2, sc. A, et. 3, ap. 12, (langa scoala)", frmMain.ShowAddress(a))
        ' Outside the locality only the county and unit; a unit given as SIRUTA becomes the SIRSUP.
        Dim b As CPXML.AddressRow = _cpfile.Address.AddAddressRow("999", "179141", False, "", "", "", "", "", "", "", "", "", "", "", "")
        ' Outside the locality, only the county and unit are named.
        Assert.Equal("judet Bucuresti, UAT Bucuresti Sectorul 1", frmMain.ShowAddress(b))
        Assert.Equal("179141", b.SIRSUP)
        b.SIRSUP = "999" : b.SIRUTA = "998"
        ' Codes missing from the nomenclators produce a warning instead of an address.
        Assert.StartsWith("Nomenclatorul folosit la crearea acestui CP nu mai corespunde", frmMain.ShowAddress(b))
        b.SIRSUP = "" : b.DESCRIPTION = "in afara tarii"
        ' With no SIRSUP, only the description is shown.
        Assert.Equal("in afara tarii", frmMain.ShowAddress(b))
        Assert.Equal("", frmMain.ShowAddress(Nothing))
    End Sub

    <Fact>
    Public Sub AreaSums_FromCoordinatesAndParcels()
        Dim f As frmMain = OpenSample()
        Dim land As Integer = _cpfile.Land(0).LANDID
        ' Area takes the X list and the Y list: the 10 x 10 square gives 100.
        Assert.Equal(100, f.Area(New ArrayList({0, 10, 10, 0}), New ArrayList({0, 0, 10, 10})))
        Assert.Equal(1200, f.LandArea(land))
        Assert.Equal(100, f.BuildingArea(_cpfile.Building(0).BUILDINGID))
        ' A second building of 20 x 5 and a second parcel of 300: the totals follow.
        Dim b As CPXML.BuildingRow = _cpfile.Building.AddBuildingRow(_cpfile.Land(0), Nothing, 2, 0, 0, "CL", 1, 0, 0, "", True, 0, "", 0)
        ' A 20 x 5 building, with points numbered from 9 after the sample's 5 to 8.
        SampleFile.AddRing(_cpfile, Nothing, b, 9, New Double() {25, 5, 45, 5, 45, 10, 25, 10})
        _cpfile.Parcel.AddParcelRow(_cpfile.Land(0), 2, 300, "A", False, 0, "", "", "", "", "")
        ' 100 + 100 = 200; the sum also stores each building's measured area.
        Assert.Equal(200, f.CalculateBuildingTotalArea())
        Assert.Equal(100, b.MEASUREDAREA)
        ' 1200 + 300 = 1500 across the two parcels.
        Assert.Equal(1500, f.CalculateParcelTotalArea())
        f.PopulateElementsList()
        Assert.Equal("Teren    - 1200 mp|C1       - 100 mp|C2       - 100 mp", Entities(f))
        Assert.Equal({"1500", "200"}, {f.txtTotalParcelsArea.Text, f.txtTotalBuildingsArea.Text})
        ' An old land without coordinates measures as its parcels.
        For Each p As CPXML.PointsRow In _cpfile.Points.Select("IMMOVABLEID=" & land)
            p.Delete()
        Next
        f.PopulateElementsList()
        Assert.Equal(1500, _cpfile.Land(0).MEASUREDAREA)
    End Sub

    <Fact>
    Public Sub SaveValidation_AllRulesPass_AWarningPasses_AnErrorBlocks()
        Dim f As frmMain = OpenSample()
        ' The form is validated without being shown, and the result is kept in Tag.
        Dim validate = Function() As frmSalvare
                           Dim s As New frmSalvare With {.Owner = f}
                           Dim ok As Boolean = s.ValidateforSave()
                           s.Tag = ok
                           Return s
                       End Function
        Dim v As frmSalvare = validate()
        Assert.True(v.Tag)
        ' When every rule passes, a single "OK" item is listed.
        Assert.Equal({"OK"}, v.lstErrors.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' A person without an address is a warning (group 1), and the validation still passes.
        _cpfile.Person(0).SetADDRESSIDNull()
        v = validate()
        Assert.True(v.Tag)
        Assert.Equal("Nu este completata adresa pentru persoana cu ID " & _cpfile.Person(0).PERSONID, v.lstErrors.Groups(1).Items(0).SubItems(1).Text)
        ' Parcels of 1000 against a land of 1200 is an error (group 0), so the validation fails
        ' and Ok cancels.
        _cpfile.Parcel(0).MEASUREDAREA = 1000
        v = validate()
        Assert.False(v.Tag)
        Assert.Equal(DialogResult.Cancel, v.cmdOk.DialogResult)
        Assert.StartsWith("Suma suprafetelor parcelelor difera de suprafata masurata a imobilului", v.lstErrors.Groups(0).Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub SaveValidation_ALandWithoutMeasuredArea_RunsEveryRule()
        Dim f As frmMain = OpenSample()
        ' A null measured area must neither raise a message nor stop the rules.
        _cpfile.Land(0).SetMEASUREDAREANull()
        Dim v As New frmSalvare With {.Owner = f}
        Dim ok As Boolean
        Assert.Empty(Answer(Sub() ok = v.ValidateforSave(), AddressOf Reply))
        Assert.True(ok)
        ' The same holds for a new land.
        _cpfile.Land(0).ISNEW = True
        v = New frmSalvare With {.Owner = f}
        Assert.Empty(Answer(Sub() ok = v.ValidateforSave(), AddressOf Reply))
        Assert.Equal({"OK"}, v.lstErrors.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub
End Class
