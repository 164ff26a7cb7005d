' Runs the main window's menu commands and keeps the area and address helpers they rely on. Every
' handler works on the shared _cpfile dataset. strFisierDeschis, booFisierNou and the window title
' record whether the data came from a file on disk, and the save commands use that to choose
' between writing back to the same path and building a new name. LandArea and BuildingArea gather
' the X/Y values of a polygon's rows in Points and pass them to Area, which applies the shoelace
' formula and rounds to areadecimals. ShowAddress turns an address row into text using the
' _nomenclator tables, and PopulateDictionaries binds the combo boxes to filtered copies of the
' Dictionary table.
Option Explicit On
Imports GenerareCP.Common
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports NetTopologySuite
Imports NetTopologySuite.Geometries
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when at least one Land row exists, so with an empty file the menu does nothing at
    ''' all. Answering No discards the current data without saving; answering Yes saves first and
    ''' keeps the data if that save is aborted.
    ''' </summary>
    Private Sub FisierNouToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FisierNouToolStripMenuItem.Click
        If _cpfile.Land.Rows.Count > 0 Then
            Dim result As MsgBoxResult
            result = MsgBox("Salvati modificarile curente ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Generare CP")
            If result = MsgBoxResult.Yes Then
                If Me.Text = strFrmText Then
                    ' The generated name is series_year_counter.cpxml. For series X12 and counter
                    ' 3 that is X12_<year>_3.cpxml. A file whose path is in the title (opened or
                    ' saved) is written back to that path, as Salveaza does.
                    SaveData(_setari.SerieLicenta & "_" & DateTime.Now.Year & "_" & intFisierCounter & ".cpxml", True)
                Else
                    SaveData(strFisierDeschis, False)
                End If
                ' A refused or cancelled save leaves DialogResult at Abort, and the work stays.
                If DialogResult = Windows.Forms.DialogResult.Abort Then Exit Sub
            End If
            ' The data is cleared before the flags are reset. Setting booFisierNou to True makes
            ' the next Salveaza use a generated name instead of the old path.
            NewFile()
            clearAll()
            booFisierNou = True
            Me.Text = strFrmText

        End If
    End Sub

    ''' <summary>
    ''' The dialog only lets the user pick one existing .cpxml file; cancelling changes nothing.
    ''' </summary>
    Private Sub DeschideFisierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeschideFisierToolStripMenuItem.Click
        Dim opDialog As New System.Windows.Forms.OpenFileDialog()
        opDialog.FileName() = ""
        opDialog.Filter() = "Fisier CP 2.0(*.cpxml)|*.cpxml"
        opDialog.CheckPathExists() = True
        opDialog.CheckFileExists() = True
        opDialog.Multiselect() = False
        If opDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' A file the schema refuses leaves the file already open in place.
            Dim cpDeschis As CPXML = _cpfile
            ' Reading into a new CPXML keeps rows of the previous file from being merged with the
            ' loaded ones, because DataSet.ReadXml adds to whatever a dataset already holds.
            _cpfile = New CPXML()
            Try
                _cpfile.ReadXml(opDialog.FileName)
            Catch ex As ConstraintException
                _cpfile = cpDeschis
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Validare schema CP")
                Exit Sub
            End Try

            CorrectAddress()
            ' A newly loaded file starts with the map unfiltered and nothing selected, so both
            ' clear buttons are disabled.
            VIEWMAP.Filtered = False
            tlbCleanFilter.Enabled = False
            tlbCleanSelection.Enabled = False
            RefreshAll()
            ' Recording the path and clearing booFisierNou makes Salveaza write back to this same
            ' file.
            strFisierDeschis = opDialog.FileName
            booFisierNou = False
            Me.Text = strFrmText & " - " & opDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Refuses to run when no Land row exists. The second argument of SaveData is True only
    ''' together with a generated series_year_counter name, and False when the path of an opened
    ''' file is reused.
    ''' </summary>
    Private Sub SalveazaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalveazaToolStripMenuItem.Click
        If _cpfile.Land.Rows.Count <= 0 Then
            MsgBox("Nu ati introdus nici un imobil", MsgBoxStyle.Critical, "Input incorect")
        Else
            If Not booFisierNou Then
                SaveData(strFisierDeschis, False)
            Else
                SaveData(_setari.SerieLicenta & "_" & DateTime.Now.Year & "_" & intFisierCounter & ".cpxml", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Salveaza, this handler always uses the generated name, even when the data came from
    ''' an opened file.
    ''' </summary>
    Private Sub SalveazaCaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalveazaCaToolStripMenuItem.Click
        If _cpfile.Land.Rows.Count <= 0 Then
            MsgBox("Nu ati introdus nici un imobil", MsgBoxStyle.Critical, "Input incorect")
        Else
            SaveData(_setari.SerieLicenta & "_" & DateTime.Now.Year & "_" & intFisierCounter & ".cpxml", True)
        End If
    End Sub

    ''' <summary>
    ''' After a confirmed import the title drops any file path; booFisierNou is left as it was.
    ''' </summary>
    Private Sub ImportCPV1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCPV1ToolStripMenuItem.Click
        Dim importv1 As New frmImportCP
        If importv1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshAll()
            Me.Text = strFrmText
        End If
    End Sub


    Private Sub ImportDXFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDXFToolStripMenuItem.Click
        Dim importComplet As Integer = 0
        ' Any operation type other than JUDICIAL_EXPERTISE or TECH_APPROVAL takes the full DXF
        ' import. Those two types use the approval import, which recomputes only land areas.
        If (cmbOperationType.SelectedValue <> "JUDICIAL_EXPERTISE") And (cmbOperationType.SelectedValue <> "TECH_APPROVAL") Then
            importComplet = 1
        End If
        If importComplet = 1 Then
            Dim importdxf As New frmImportDXF()
            If importdxf.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                For Each _Land As CPXML.LandRow In _cpfile.Land
                    ' A polygon needs at least three points, so lands with fewer keep their stored
                    ' MEASUREDAREA unchanged.
                    If _cpfile.Points.Select("IMMOVABLEID=" & _Land.LANDID).Length >= 3 Then
                        _Land.MEASUREDAREA = LandArea(_Land.LANDID)
                    End If
                Next
                ' Building areas are recomputed the same way, from the points carrying each
                ' BUILDINGID.
                For Each _Building As CPXML.BuildingRow In _cpfile.Building
                    If _cpfile.Points.Select("BUILDINGID=" & _Building.BUILDINGID).Length >= 3 Then
                        _Building.MEASUREDAREA = BuildingArea(_Building.BUILDINGID)
                    End If
                Next
                RefreshAll()
            End If
            ' This call runs whether the dialog was confirmed or cancelled, so the view is always
            ' redrawn; after a confirmed import it runs twice.
            RefreshAll()
        Else
            ' The approval import never touches Building rows.
            Dim importDxfAviz As New frmImportDXFApproval()
            If importDxfAviz.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                For Each _Land As CPXML.LandRow In _cpfile.Land
                    If _cpfile.Points.Select("IMMOVABLEID=" & _Land.LANDID).Length >= 3 Then
                        _Land.MEASUREDAREA = LandArea(_Land.LANDID)
                    End If
                Next
                RefreshAll()
            End If
            RefreshAll()
        End If


    End Sub

    Private Sub RedesenareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedesenareToolStripMenuItem.Click
        RefreshAll()
    End Sub

    Private Sub DespreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DespreToolStripMenuItem.Click
        Dim despre As New frmAbout
        despre.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Settings are reloaded after the dialog whatever button closed it, and the two license text
    ''' boxes are refilled from the reloaded values.
    ''' </summary>
    Private Sub SetariToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetariToolStripMenuItem.Click
        Dim setari As New frmOptions
        setari.ShowDialog(Me)
        GetSettings()
        Me.txtLicensedName.Text = _setari.NumeAutorizat
        Me.txtLicenseNumber.Text = _setari.SerieLicenta
    End Sub

    ''' <summary>
    ''' Swaps X and Y of every point; for example (X=500, Y=300) becomes (300, 500). Stored
    ''' MEASUREDAREA values are not recomputed. The swap only mirrors each polygon, and Area takes
    ''' an absolute value, so a later recalculation gives the same magnitudes.
    ''' </summary>
    Private Sub InverseazaXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InverseazaXToolStripMenuItem.Click
        Dim iPoint As Integer
        Dim dX As Double
        For iPoint = 0 To _cpfile.Points.Rows.Count - 1
            dX = CDbl(_cpfile.Points.Rows(iPoint).Item("X"))
            _cpfile.Points.Rows(iPoint).Item("X") = _cpfile.Points.Rows(iPoint).Item("Y")
            _cpfile.Points.Rows(iPoint).Item("Y") = dX
        Next
        RefreshAll()
    End Sub


    Private Sub ActualizareVersiuneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizareVersiuneToolStripMenuItem.Click
        CautaActualizari(False, True)
    End Sub

    Private Sub RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.CheckStateChanged
        ' The flag is stored as the string "1" or "0" and written out at once by SaveOptions.
        _setari.AutoUpdate = IIf(RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.Checked, "1", "0")
        SaveOptions()
    End Sub

    Private Sub IesireToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IesireToolStripMenuItem.Click
        ' FormClosing offers to save first.
        Me.Close()
    End Sub

    Private Sub ValidareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidareToolStripMenuItem.Click, ToolStripButton1.Click
        ' frmSalvare validates in its Load and reads the map through its Owner; nothing is saved.
        Dim saveform As New frmSalvare
        saveform.Owner = Me
        saveform.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Opens a non-modal window whose browser fills it and loads Data\Ajutor.htm from the
    ''' application folder. The window is not tracked, so each click opens another one.
    ''' </summary>
    Private Sub AjutorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjutorToolStripMenuItem1.Click
        Dim ajutor As New Form
        Dim docView As New WebBrowser
        docView.Dock = DockStyle.Fill
        docView.Navigate(Application.StartupPath + "\Data\Ajutor.htm")
        ajutor.Controls.Add(docView)
        ajutor.Text = "Ajutor"
        ajutor.Size = New System.Drawing.Size(640, 560)
        ajutor.Show(Me)
    End Sub

    Private Sub InformatiiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformatiiToolStripMenuItem1.Click
        Dim infoform As New frmInfo
        infoform.Show(Me)
    End Sub

    ''' <summary>
    ''' Writes _cpfile as it is, without validation, in a SalvareTemporara through binary
    ''' serialization.
    ''' </summary>
    Private Sub tsmSalvareTemporara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSalvareTemporara.Click
        Dim diag As New SaveFileDialog
        diag.Filter = "Salvare temporara CP(*.cptmp)|*.cptmp"
        If diag.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' The whole dataset is wrapped in a SalvareTemporara object. FileMode.Create
            ' overwrites an existing file of the same name.
            Dim salvare As New SalvareTemporara
            salvare.CPFile = _cpfile
            Using fs As New System.IO.FileStream(diag.FileName, System.IO.FileMode.Create)
                Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                bf.Serialize(fs, salvare)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Replaces _cpfile with the saved dataset. strFisierDeschis, booFisierNou and the title are
    ''' left as they were, so a later Salveaza still follows the previous state.
    ''' </summary>
    Private Sub tsmDeschideSalvareTemporara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeschideSalvareTemporara.Click
        Dim opDialog As New OpenFileDialog
        opDialog.Filter = "Salvare temporara CP(*.cptmp)|*.cptmp"
        If opDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Using fs As New System.IO.FileStream(opDialog.FileName, System.IO.FileMode.Open)
                Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
                ' CType throws InvalidCastException if the stream holds an object of another type.
                _cpfile = CType(bf.Deserialize(fs), SalvareTemporara).CPFile
            End Using
            RefreshAll()
        End If
    End Sub

    ''' <summary>
    ''' Returns "" for a Nothing row. When SIRSUP is empty, only the free-text description is
    ''' returned. Otherwise the county and UAT come from the nomenclator, then the locality if
    ''' INTRAVILAN is set, then each filled street part.
    ''' </summary>
    Public Shared Function ShowAddress(ByVal address As CPXML.AddressRow) As String
        If address Is Nothing Then
            Return ""
        Else
            Dim strAddress As String = ""
            ' A nonzero length converts to True, so this branch runs whenever SIRSUP holds any
            ' text.
            If address.SIRSUP.Length Then
                If _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRSUP).Length > 0 Then
                    ' The administrative unit row is found by SIRSUP. Its second column is used to
                    ' look up the County row, whose third column gives the county name.
                    strAddress = "judet " & _nomenclator.Tables("County").Select("SIRUTA=" & _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRSUP)(0).Item(1).ToString)(0).Item(2).ToString & ", UAT " & _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRSUP)(0).Item("NAME").ToString
                ElseIf _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRUTA).Length > 0 Then
                    strAddress = "judet " & _nomenclator.Tables("County").Select("SIRUTA=" & _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRUTA)(0).Item(1).ToString)(0).Item(2).ToString & ", UAT " & _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & address.SIRUTA)(0).Item("NAME").ToString
                    ' This has a side effect: when the unit is found only by SIRUTA, that value is
                    ' copied into the row's SIRSUP, so later calls take the first branch.
                    address.SIRSUP = address.SIRUTA
                Else
                    ' If neither code matches the current nomenclator, only this message is
                    ' returned, without any street details.
                    strAddress = "Nomenclatorul folosit la crearea acestui CP nu mai corespunde cu noile nomenclatoare privind SIRUTA localitatilor si unitatilor teritorial administrative."
                    Return strAddress
                End If

                If address.INTRAVILAN Then
                    strAddress = strAddress & ", localitate " & _nomenclator.Tables("Locality").Select("SIRUTA=" & address.SIRUTA)(0).Item("NAME").ToString
                End If
                ' Each part is added with a leading comma, and only the type is lowercased. For
                ' example, STREETTYPE "Strada", STREETNAME "Lunga" and POSTALNUMBER "5" add ",
                ' strada Lunga, nr. 5".
                If address.DISTRICTTYPE <> "" Then strAddress = strAddress & ", " & LCase(address.DISTRICTTYPE) & " " & address.DISTRICTNAME
                If address.STREETTYPE <> "" Then strAddress = strAddress & ", " & LCase(address.STREETTYPE) & " " & address.STREETNAME
                If address.POSTALNUMBER <> "" Then strAddress = strAddress & ", nr. " & address.POSTALNUMBER
                If address.ZIPCODE <> "" Then strAddress = strAddress & ", Cod postal " & address.ZIPCODE
                If address.SECTION <> "" And (Not address.IsSECTIONNull) Then strAddress = strAddress & ", tronson " & address.SECTION
                If address.BLOCK <> "" Then strAddress = strAddress & ", bl. " & address.BLOCK
                If address.ENTRY <> "" Then strAddress = strAddress & ", sc. " & address.ENTRY
                If address.FLOOR <> "" Then strAddress = strAddress & ", et. " & address.FLOOR
                If address.APNO <> "" Then strAddress = strAddress & ", ap. " & address.APNO
                If address.DESCRIPTION <> "" Then strAddress = strAddress & ", (" & address.DESCRIPTION & ")"
            Else
                If address.DESCRIPTION <> "" Then strAddress = strAddress & address.DESCRIPTION
            End If
            Return strAddress
        End If


    End Function
    ''' <summary>
    ''' Walks the rows from the top, deselecting each row until the first one whose cell in column
    ''' intColoana equals strSelect. That row is selected and the loop stops, so rows after it keep
    ''' their current state. An empty grid is left untouched.
    ''' </summary>
    Private Sub selecteazaRand(ByRef grid As System.Windows.Forms.DataGridView, ByRef strSelect As String, ByVal intColoana As Short)
        Dim i As Short
        For i = 0 To grid.Rows.Count - 1
            If grid.Rows(i).Cells(intColoana).Value = strSelect Then
                grid.Rows(i).Selected = True
                Exit Sub
            Else
                grid.Rows(i).Selected = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same walk as the one-column overload, but a row is selected only when both cells match their
    ''' values.
    ''' </summary>
    Private Sub selecteazaRand(ByRef grid As System.Windows.Forms.DataGridView, ByRef strSelect1 As String, ByRef strSelect2 As String, ByVal intColoana1 As Short, ByVal intColoana2 As Short)
        Dim i As Short
        For i = 0 To grid.Rows.Count - 1
            If grid.Rows(i).Cells(intColoana1).Value = strSelect1 And grid.Rows(i).Cells(intColoana2).Value = strSelect2 Then
                grid.Rows(i).Selected = True
                Exit Sub
            Else
                grid.Rows(i).Selected = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Binds the person-type column, the operation-type combo and the quota and deed-type combos to
    ''' nomenclator data, fills the license fields, and turns off column sorting on the six grids.
    ''' </summary>
    Private Sub PopulateDictionaries()

        Column32.DataSource = _nomenclator.Tables("PersonType")
        Column32.DisplayMember = "Denumire"
        Column32.ValueMember = "Valoare"

        Me.txtLicensedName.Text = _setari.NumeAutorizat
        Me.txtLicenseNumber.Text = _setari.SerieLicenta

        ' Each binding works on its own Copy of Dictionary, so its sort and RowFilter on
        ' DefaultView do not change what the other controls see.
        Dim OpTDV As DataTable = _nomenclator.Tables("Dictionary").Copy
        OpTDV.DefaultView.Sort = "DICTIONARYITEMNAME"
        OpTDV.DefaultView.RowFilter = "DICTIONARYCODE = 'OT_CAD'"

        cmbOperationType.ValueMember = "DICTIONARYITEMCODE"
        cmbOperationType.DisplayMember = "DICTIONARYITEMNAME"
        cmbOperationType.DataSource = OpTDV


        Dim QuotaTypeDV As DataTable = _nomenclator.Tables("Dictionary").Copy

        QuotaTypeDV.DefaultView.RowFilter = "DICTIONARYCODE= 'QUOTA_TYPE'"

        Dim deedTypeView As DataTable = _nomenclator.Tables("Dictionary").Copy
        deedTypeView.DefaultView.RowFilter = "DICTIONARYCODE='DOCT'"

        ' If the dictionary has no QUOTA_TYPE entries, three defaults (MP, FRACTIONAR, PROCENTUAL)
        ' are added to this copy only; _nomenclator itself is not changed.
        If QuotaTypeDV.DefaultView.Count = 0 Then
            For i = 0 To 2
                Dim row As DataRow = QuotaTypeDV.NewRow
                row("DICTIONARYNAME") = "Tip cota"
                row("DICTIONARYCODE") = "QUOTA_TYPE"
                If i = 0 Then
                    row("DICTIONARYITEMCODE") = "ABSOLUTE_QUOTA"
                    row("DICTIONARYITEMNAME") = "MP"
                ElseIf i = 1 Then
                    row("DICTIONARYITEMCODE") = "FRACTION_QUOTA"
                    row("DICTIONARYITEMNAME") = "FRACTIONAR"
                Else
                    row("DICTIONARYITEMCODE") = "PERCENTAGE_QUOTA"
                    row("DICTIONARYITEMNAME") = "PROCENTUAL"
                End If
                QuotaTypeDV.Rows.Add(row)
            Next
        End If
        With cboCommonPartsType
            .DataSource = QuotaTypeDV
            .DisplayMember = "DICTIONARYITEMNAME"
            .ValueMember = "DICTIONARYITEMCODE"
        End With

        ' This combo column and cboCommonPartsType look up the same DataTable; each cell shows
        ' its own row's value, so a choice in one does not move the other.
        With cboLANDDIVISIONTYPE
            .DataSource = QuotaTypeDV
            .DisplayMember = "DICTIONARYITEMNAME"
            .ValueMember = "DICTIONARYITEMCODE"
        End With

        With cmbdeedtype
            .DataSource = deedTypeView
            .DisplayMember = "DICTIONARYITEMNAME"
            .ValueMember = "DICTIONARYITEMCODE"
        End With
        ' Sorting is turned off on every column of these grids.
        NonSortableGrid(dgDeeds)
        NonSortableGrid(dgPersons)
        NonSortableGrid(dgParcels)
        NonSortableGrid(dgBuildings)
        NonSortableGrid(dgIndividualUnit)
        NonSortableGrid(dgCoords)
    End Sub

    ''' <summary>
    ''' Does something only when currentlandid is above zero. For cadastral operation types it fills
    ''' the identification fields and rebuilds the element and building lists. For TECH_APPROVAL and
    ''' JUDICIAL_EXPERTISE it fills the approval fields from the first Approval row linked to the
    ''' land.
    ''' </summary>
    Private Sub PopulateControls()
        If currentlandid > 0 Then
            If _cpfile.FileDescription.Item(0).OPERATIONTYPE <> "TECH_APPROVAL" And _cpfile.FileDescription.Item(0).OPERATIONTYPE <> "JUDICIAL_EXPERTISE" Then
                'Land Parcel Number Label
                txtCadastralNumber.Text = _cpfile.Land.FindByLANDID(currentlandid).PAPERCADNO
                txtTopoNo.Text = _cpfile.Land.FindByLANDID(currentlandid).TOPONO
                txtLandbookNumber.Text = _cpfile.Land.FindByLANDID(currentlandid).Item("PAPERLANDBOOKNO").ToString

                If _cpfile.Land.FindByLANDID(currentlandid).ISNEW Then
                    txtImmovableType.Text = "Imobil Nou"
                Else
                    txtImmovableType.Text = "Imobil Vechi"

                End If
                PopulateElementsList()
                PopulateBuildings()
            Else
                If _cpfile.Approval.Select("LANDID=" & currentlandid).Length > 0 Then
                    Dim lngApprovalID As Integer
                    lngApprovalID = (CType(_cpfile.Approval.Select("LANDID=" & currentlandid)(0), CPXML.ApprovalRow)).APPROVALID
                    ' The measured area is divided by 10000 and rounded to two decimals; for
                    ' example, 12345 is shown as 1.23.
                    txtTechArea.Text = Math.Round(_cpfile.Land.FindByLANDID(currentlandid).MEASUREDAREA / 10000, 2).ToString
                    txtTechBeneficiary.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).BENEFICIARY
                    ' When APPROVALDATE is null, the date box keeps whatever text it already held.
                    If Not _cpfile.Approval.FindByAPPROVALID(lngApprovalID).IsAPPROVALDATENull Then
                        txtTechApprovalDate.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).APPROVALDATE.ToString("dd.MM.yyyy")
                    End If
                    txtTechApprovalNo.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).APPROVALNO
                    txtTechIssuedBy.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).Item("APPROVALISSUEDBY").ToString
                    txtTechExecutant.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).EXECUTANT
                    txtTechName.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).NAME
                    txtTechPurpose.Text = _cpfile.Approval.FindByAPPROVALID(lngApprovalID).PURPOSE


                Else
                    ' These boxes are emptied when the land has no Approval row.
                    txtTechBeneficiary.Text = ""
                    txtTechApprovalDate.Text = ""
                    txtTechApprovalNo.Text = ""
                    txtTechIssuedBy.Text = ""
                    txtTechExecutant.Text = ""
                    txtTechName.Text = ""
                    txtTechPurpose.Text = ""

                End If


            End If
        Else
            ' With no current land, only the four cadastral identification boxes are emptied.
            txtCadastralNumber.Text = ""
            txtTopoNo.Text = ""
            txtLandbookNumber.Text = ""
            txtImmovableType.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Turns off sorting for every column currently in the grid; columns added later are not
    ''' affected.
    ''' </summary>
    Private Sub NonSortableGrid(ByVal dg As DataGridView)
        Dim i As Integer
        For i = 0 To dg.Columns.Count - 1
            dg.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

        Next
    End Sub
    ''' <summary>
    ''' Uses every point carrying this BUILDINGID, in the order Select returns them, as the
    ''' polygon's vertices. A building with no points gets 0; a building with one or two points gets
    ''' 0 from Area's formula.
    ''' </summary>
    Function BuildingArea(ByVal buildingid As Integer) As Double
        Dim row As DataRow
        Dim i As Integer
        Dim Xarray As New ArrayList
        Dim Yarray As New ArrayList
        Dim rows() As DataRow = _cpfile.Points.Select("BUILDINGID = " & buildingid)

        For i = 0 To rows.Length - 1
            row = rows(i)
            Xarray.Add(CType(row, CPXML.PointsRow).X)
            Yarray.Add(CType(row, CPXML.PointsRow).Y)

        Next
        If Xarray.Count > 0 Then
            BuildingArea = Math.Round(Area(Xarray, Yarray), areadecimals)
        Else
            BuildingArea = 0
        End If

    End Function

    ''' <summary>
    ''' Same as BuildingArea, but the polygon is made of the points whose IMMOVABLEID equals the
    ''' land id.
    ''' </summary>
    Function LandArea(ByVal landid As Integer) As Double
        Dim row As DataRow
        Dim i As Integer
        Dim Xarray As New ArrayList
        Dim Yarray As New ArrayList
        Dim rows() As DataRow = _cpfile.Points.Select("IMMOVABLEID = " & landid)

        For i = 0 To rows.Length - 1
            row = rows(i)
            Xarray.Add(CType(row, CPXML.PointsRow).X)
            Yarray.Add(CType(row, CPXML.PointsRow).Y)

        Next
        If Xarray.Count > 0 Then
            LandArea = Math.Round(Area(Xarray, Yarray), areadecimals)
        Else
            LandArea = 0
        End If
    End Function
    ''' <summary>
    ''' Shoelace formula. Row 0 of coordonate holds the last vertex and rows 1..n hold the vertices
    ''' in order, so the loop over pairs (i, i+1) also covers the closing edge. Square
    ''' (0,0),(10,0),(10,10),(0,10): the terms are 0, 0, 100 and 100, the sum is 200, and the area
    ''' is 100. Abs makes the vertex direction irrelevant.
    ''' </summary>
    Function Area(ByVal x As ArrayList, ByVal y As ArrayList) As Double
        Dim suma As Double
        Dim dblArea As Double
        Dim iCounter As Integer
        Dim coordonate(,) As Double = New Double(0, 0) {}

        Try
            ' The array gets rows 0..n and columns 0..2. Column 0 is never used; X goes in column
            ' 1 and Y in column 2.
            ReDim coordonate(x.Count, 2)

            For iCounter = x.Count - 1 To 0 Step -1
                coordonate(iCounter + 1, 1) = CDbl(x(iCounter))
                coordonate(iCounter + 1, 2) = CDbl(y(iCounter))
            Next
            coordonate(0, 1) = CDbl(x(x.Count - 1))
            coordonate(0, 2) = CDbl(y(y.Count - 1))
            For iCounter = 0 To x.Count - 1
                suma = suma + (coordonate(iCounter, 1) * coordonate(iCounter + 1, 2) - coordonate(iCounter + 1, 1) * coordonate(iCounter, 2))
            Next
            dblArea = Math.Round(Math.Abs((suma / 2)), areadecimals)
        Catch ex As Exception
            dblArea = 0
        End Try

        Area = dblArea
    End Function
    ''' <summary>
    ''' For each building of the current land with more than two points, MEASUREDAREA is recomputed
    ''' and stored before being added to the total. Buildings with fewer points are left out of the
    ''' total, even if they hold a stored area.
    ''' </summary>
    Function CalculateBuildingTotalArea() As Double
        Dim mybuilding As DataRow
        Dim mybuildings() As DataRow = _cpfile.Building.Select("LANDID=" & currentlandid)
        Dim total As Double = 0
        Dim i As Integer
        For i = 0 To mybuildings.Length - 1
            mybuilding = mybuildings(i)
            If _cpfile.Points.Select("BUILDINGID=" & mybuilding.Item("BUILDINGID")).Length > 2 Then
                CType(mybuilding, CPXML.BuildingRow).MEASUREDAREA = Math.Round(BuildingArea(CType(mybuilding, CPXML.BuildingRow).BUILDINGID), areadecimals)
                total = total + (CType(mybuilding, CPXML.BuildingRow).MEASUREDAREA)
            End If
        Next
        Return total
    End Function
    ''' <summary>
    ''' Adds up the stored parcel areas of the current land without recalculating them.
    ''' </summary>
    Function CalculateParcelTotalArea() As Double
        Dim myparcel As DataRow
        Dim myparcels() As DataRow = _cpfile.Parcel.Select("LANDID=" & currentlandid)
        Dim total As Double = 0
        Dim i As Integer
        For i = 0 To myparcels.Length - 1
            myparcel = myparcels(i)
            total = total + (CType(myparcel, CPXML.ParcelRow).MEASUREDAREA)
        Next
        Return total
    End Function
    ''' <summary>
    ''' Sums TAXVALUE over every Building row in the file, not only those of the current land.
    ''' </summary>
    Function GetTotalTaxesValue() As Double
        Dim i As Integer
        Dim total As Double = 0
        For i = 0 To _cpfile.Building.Rows.Count - 1
            total = total + (CType(_cpfile.Building.Rows(i), CPXML.BuildingRow).TAXVALUE)
        Next
        Return total
    End Function
    ''' <summary>
    ''' Sums the stored MEASUREDAREA of every building in the file, without recalculating and
    ''' without filtering by land.
    ''' </summary>
    Function GetTotalMeasuredArea() As Double
        Dim i As Integer
        Dim total As Double = 0
        For i = 0 To _cpfile.Building.Rows.Count - 1
            total = total + (CType(_cpfile.Building.Rows(i), CPXML.BuildingRow).MEASUREDAREA)
        Next
        Return total
    End Function

End Class
