''' <summary>
''' The import wizards shown over the main form and driven through their pages as the user does;
''' a timer plays the user on the message boxes and file dialogs they open. Then the DXF reader.
''' Run alone: forms painting while other classes run in parallel crash Mono's libgdiplus (pango).
''' </summary>
<CollectionDefinition("ImportWizardTests", DisableParallelization:=True), Collection("ImportWizardTests")>
Public Class ImportWizardTests

    <Fact>
    Public Sub ImportCPv1PutsTheOldFileOverTheChosenImmovable()
        ' The old CP v1 file is built in memory and saved to a temp path, which the wizard's file
        ' dialog is then pointed at.
        Dim old As New OldCP With {.Filename = IO.Path.GetTempFileName()}
        ' SIRUTA 179141 is the key of the Locality row added below, and the three Total fields
        ' reappear as the land's areas asserted at the end.
        old.Filestruct = New OldCP.FileStructure With {.FileHeader = "CP", .SIRUTA = 179141, .IE = 1, .StreetType = "Strada", .StreetName = "Lalelelor", .StreetNo = "7",
            .ParcelsNumber = 1, .BuildingsNumber = 1, .PointsNumber = 8, .TotalParcelsLarea = "1200", .TotalParcelsMarea = "1200", .TotalBuildingsLarea = "100"}
        old.Parcels = {New OldCP.ParcelStructure With {.No = 1, .LandUse = "CC", .MeasuredArea = "1200"}}
        old.Buildings = {New OldCP.BuildingStructure With {.No = "C1", .MeasuredArea = "100", .BuildDestination = "CL"}}
        ' These are flattened x, y pairs. Points 1 to 4, named TEREN, trace the 40 x 30 land (area
        ' 1200); points 5 to 8, named C1, trace the 10 x 10 building (area 100).
        Dim xy = {0, 0, 40, 0, 40, 30, 0, 30, 10, 10, 20, 10, 20, 20, 10, 20}
        old.Points = Enumerable.Range(0, 8).Select(Function(i) New OldCP.PointStructure With {.No = CStr(i + 1), .Name = If(i < 4, "TEREN", "C1"), .X = xy(2 * i), .Y = xy(2 * i + 1)}).ToArray()
        old.SaveFileToDisk()
        ' The shared nomenclator is swapped for three small tables for the length of the run. The
        ' Finally restores it, so later tests see the original even if an assertion here fails.
        Dim keep = modMain._nomenclator
        modMain._nomenclator = New DataSet()
        Dim unit = modMain._nomenclator.Tables.Add("Administrativeunit"), loc = modMain._nomenclator.Tables.Add("Locality"), dict = modMain._nomenclator.Tables.Add("Dictionary")
        ' Tracing the address chain: locality 179141 points to unit 1, named Floresti with SIRUTA
        ' 179132, which the test expects as the address's SIRSUP. The dictionary row supplies the
        ' street type code ST.
        unit.Columns.Add("ADMINISTRATIVEUNITID", GetType(Integer)) : unit.Columns.Add("SIRUTA", GetType(Integer)) : unit.Columns.Add("NAME") : unit.Rows.Add(1, 179132, "Floresti")
        loc.Columns.Add("SIRUTA", GetType(Integer)) : loc.Columns.Add("ADMINISTRATIVEUNITID", GetType(Integer)) : loc.Columns.Add("NAME") : loc.Rows.Add(179141, 1, "Luna de Sus")
        dict.Columns.Add("DICTIONARYITEMNAME") : dict.Columns.Add("DICTIONARYITEMCODE") : dict.Rows.Add("STRADA", "ST")
        Dim main = NewOwner("FIRST_REGISTRATION")
        ' The chosen land's ID is kept and the land is marked new; the import is expected to write
        ' the old file over this land under the same LANDID.
        Dim chosen = modMain._cpfile.Land(0).LANDID
        modMain._cpfile.Land(0).ISNEW = True
        Dim f As New frmImportCP()
        Dim w = f.wzControl
        Try
            Dim said = AsUser(Sub()
                                  f.Show(main)
                                  Press(w, w.NextText)
                                  ' The file name is set first, so the Open that the timer presses
                                  ' on the file dialog accepts it.
                                  f.CPOpenFile.FileName = old.Filename
                                  f.cmdBrowse.PerformClick()
                                  ' The container text is built from the nomenclator rows above
                                  ' plus the old file's street name and number.
                                  Assert.Contains("UAT Floresti, Loc. Luna de Sus, intravilan, strada Lalelelor, nr.7", f.txtCPContainer.Text)
                                  Press(w, w.NextText)
                                  Press(w, w.NextText)
                                  ' The wizard is left with Cancel, yet the form's DialogResult is
                                  ' expected to be OK afterwards.
                                  Press(w, w.CancelText)
                              End Sub)
            ' The captions come in order: the file dialog, then one message box from the import.
            Assert.Equal({"Selectati fisierul ce va fi importat", "Import fisier CP v1.0"}, said)
        Finally
            modMain._nomenclator = keep
        End Try
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Single(modMain._cpfile.Land.Rows)
        Dim land = modMain._cpfile.Land(0)
        Assert.Equal(chosen, land.LANDID)
        ' The measured and parcel areas come from the 1200 fields, and the building area from
        ' TotalBuildingsLarea 100.
        Assert.Equal({1200.0, 1200.0, 100.0}, {land.MEASUREDAREA, land.PARCELLEGALAREA, land.BUILDINGLEGALAREA})
        Assert.Equal({"179132", "ST", "7"}, {land.AddressRow.SIRSUP, land.AddressRow.STREETTYPE, land.AddressRow.POSTALNUMBER})
        Assert.Equal(1200.0, land.GetParcelRows().Single().MEASUREDAREA)
        ' Points are split by name: the four TEREN points go to the land and the four C1 points to
        ' its one building.
        Assert.Equal(4, land.GetPointsRows().Length)
        Assert.Equal(4, land.GetBuildingRows().Single().GetPointsRows().Length)
        ' The sample's individual unit does not survive the replacement.
        Assert.Empty(modMain._cpfile.IU.Rows)
    End Sub

    <Fact>
    Public Sub ImportDXFWritesTheLandAndItsNumberedBuildings()
        Dim main = NewOwner("FIRST_REGISTRATION")
        Dim f As New frmImportDXF()
        Dim w = f.WizardControl
        Dim said = AsUser(Sub()
                              f.Show(main)
                              Press(w, w.NextText)
                              ' Shifted by 500000, 400000 the coordinates are accepted; the files
                              ' written at 0, 0 in the tests below are refused with Input
                              ' incorect.
                              f.DlgFile1.FileName = WriteDxf(500000, 400000)
                              f.cmdOpenFile.PerformClick()
                              Press(w, w.NextText)
                              f.cmbLayers.SelectedItem = "TEREN"
                              ' Entity 0 is the TEREN polyline, the first one written.
                              f.lstEntities.SelectedIndex = 0
                              Press(w, w.NextText)
                              ' List rows 1 and 2 are taken as the two building polylines and
                              ' given building numbers 1 and 2.
                              For Each n In {1, 2}
                                  f.lstEntities2.SelectedIndex = n
                                  f.txtNrConst.Text = CStr(n)
                                  f.cmdAsociate.PerformClick()
                              Next
                              Press(w, w.NextText)
                              Press(w, w.NextText)
                              ' A new immovable is chosen rather than the sample's land, so the
                              ' result is the second Land row.
                              f.rdNewImmovable.Checked = True
                              f.cmbImmovabletype.SelectedIndex = 0
                              Press(w, w.NextText)
                              Press(w, w.CancelText)
                          End Sub)
        ' The expected captions are the file dialog, then three Info message boxes.
        Assert.Equal({"Selectati Fisierul DXF", "Info", "Info", "Info"}, said)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim land = modMain._cpfile.Land(1)
        Assert.True(land.ISNEW)
        Assert.Equal(1200.0, land.MEASUREDAREA)
        ' The first stored point is the written vertex (40, 0) shifted, giving 500000 + 40 and
        ' 400000 + 0, rather than the first vertex written.
        Assert.Equal({500040.0, 400000.0}, {land.GetPointsRows()(0).X, land.GetPointsRows()(0).Y})
        Dim buildings = land.GetBuildingRows()
        Assert.Equal({1, 2}, buildings.Select(Function(b) b.BUILDNO))
        ' Each building's area, read through the main form by BUILDINGID, is its 10 x 10 = 100.
        Assert.Equal({100.0, 100.0}, buildings.Select(Function(b) main.BuildingArea(b.BUILDINGID)))
    End Sub

    <Fact>
    Public Sub ApprovalDxfOutsideRomaniaIsRefusedWithItsMessage()
        Dim main = NewOwner("TECH_APPROVAL")
        ' With the sample's land deleted the Land table starts empty, so any row found afterwards
        ' would have come from the refused import.
        main.DeleteLand(modMain._cpfile.Land(0).LANDID)
        Dim f As New frmImportDXFApproval()
        Dim w = f.WizardControl
        Dim said = AsUser(Sub()
                              f.Show(main)
                              Press(w, w.NextText)
                              f.DlgFile1.FileName = WriteDxf(0, 0)
                              f.cmdOpenFile.PerformClick()
                              Press(w, w.NextText)
                              f.cmbLayers.SelectedItem = "TEREN"
                              f.lstEntities.SelectedIndex = 0
                              Press(w, w.NextText)
                              Press(w, w.NextText)
                          End Sub)
        ' No import message appears on this path: the refusal follows straight after the Info box.
        Assert.Equal({"Selectati Fisierul DXF", "Info", "Input incorect"}, said)
        Assert.Empty(modMain._cpfile.Land.Rows)
        ' The finish page's title carries the refusal.
        Assert.Equal("Polilinia nu a fost importata !", f.pgFinish.Title)
    End Sub

    <Fact>
    Public Sub PolylineFromDxfReplacesTheBuildingsPoints()
        modMain._cpfile = SampleFile.Make()
        Dim building = modMain._cpfile.Building(0)
        ' With island False, id is a building ID; the main-form tests show island True paired with
        ' a land ID.
        Dim f As New frmImportDXFPolyline With {.island = False, .id = building.BUILDINGID}
        Dim w = f.WizardControl
        AsUser(Sub()
                   f.Show()
                   Press(w, w.NextText)
                   f.DlgFile1.FileName = WriteDxf(500000, 400000)
                   f.cmdOpenFile.PerformClick()
                   Press(w, w.NextText)
                   f.cmbLayers.SelectedItem = "CLADIRI"
                   ' Index 1 picks the POLYLINE building at 20 to 30, 5 to 15. The asserted first
                   ' point 500030, 400005 is its vertex (30, 5) shifted.
                   f.lstEntities.SelectedIndex = 1
                   Press(w, w.NextText)
                   Press(w, w.CancelText)
               End Sub)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' This is the 10 x 10 building.
        Assert.Equal(100.0, building.MEASUREDAREA)
        ' The new points are numbered from 1, replacing the sample's 5 to 8, which the refusal
        ' test below shows kept.
        Assert.Equal({"1", "2", "3", "4"}, building.GetPointsRows().Select(Function(p) p.NO))
        Assert.Equal({500030.0, 400005.0}, {building.GetPointsRows()(0).X, building.GetPointsRows()(0).Y})
    End Sub

    <Fact>
    Public Sub ImportCPv1RefusesABuildingItCannotNumberAndKeepsTheOldLand()
        Dim old As New OldCP With {.Filename = IO.Path.GetTempFileName()}
        ' There is a single building numbered A1, with one point of the same name; per the test
        ' name, the import cannot number it.
        old.Filestruct = New OldCP.FileStructure With {.FileHeader = "CP", .SIRUTA = 179141, .IE = 1, .BuildingsNumber = 1, .PointsNumber = 1, .TotalParcelsLarea = "0", .TotalParcelsMarea = "0", .TotalBuildingsLarea = "0"}
        old.Buildings = {New OldCP.BuildingStructure With {.No = "A1", .MeasuredArea = "100"}}
        old.Points = {New OldCP.PointStructure With {.No = "1", .Name = "A1"}}
        old.SaveFileToDisk()
        Dim keep = modMain._nomenclator
        modMain._nomenclator = New DataSet()
        Dim unit = modMain._nomenclator.Tables.Add("Administrativeunit"), loc = modMain._nomenclator.Tables.Add("Locality")
        unit.Columns.Add("ADMINISTRATIVEUNITID", GetType(Integer)) : unit.Columns.Add("SIRUTA", GetType(Integer)) : unit.Columns.Add("NAME") : unit.Rows.Add(1, 179132, "Floresti")
        loc.Columns.Add("SIRUTA", GetType(Integer)) : loc.Columns.Add("ADMINISTRATIVEUNITID", GetType(Integer)) : loc.Columns.Add("NAME") : loc.Rows.Add(179141, 1, "Luna de Sus")
        Dim main = NewOwner("FIRST_REGISTRATION")
        ' The land is marked new so that the wizard would replace it.
        modMain._cpfile.Land(0).ISNEW = True
        Dim f As New frmImportCP()
        Dim w = f.wzControl
        Try
            Dim said = AsUser(Sub()
                                  f.Show(main)
                                  Press(w, w.NextText)
                                  f.CPOpenFile.FileName = old.Filename
                                  f.cmdBrowse.PerformClick()
                                  Press(w, w.NextText)
                                  Press(w, w.NextText)
                              End Sub)
            ' The second caption reads v 1.0 with a space, unlike the success message's v1.0.
            Assert.Equal({"Selectati fisierul ce va fi importat", "Import fisier CP v 1.0"}, said)
        Finally
            modMain._nomenclator = keep
        End Try
        ' The land, its four points and its one address row are all expected to be as before.
        Assert.Single(modMain._cpfile.Land.Rows)
        Assert.Equal(4, modMain._cpfile.Land(0).GetPointsRows().Length)
        Assert.Single(modMain._cpfile.Address.Rows)
    End Sub

    <Fact>
    Public Sub ImportDXFOutsideRomaniaKeepsTheLandItWouldReplace()
        Dim main = NewOwner("FIRST_REGISTRATION")
        ' The land is marked new as in the successful run, so it is the one the import would
        ' replace.
        modMain._cpfile.Land(0).ISNEW = True
        Dim f As New frmImportDXF()
        Dim w = f.WizardControl
        Dim said = AsUser(Sub()
                              f.Show(main)
                              Press(w, w.NextText)
                              f.DlgFile1.FileName = WriteDxf(0, 0)
                              f.cmdOpenFile.PerformClick()
                              Press(w, w.NextText)
                              f.cmbLayers.SelectedItem = "TEREN"
                              f.lstEntities.SelectedIndex = 0
                              ' Four Next presses run the wizard up to the refusal, which opens
                              ' the Input incorect box.
                              For i = 1 To 4
                                  Press(w, w.NextText)
                              Next
                          End Sub)
        ' The CP import message appears here, where a land is there to replace; with the land
        ' deleted, as in the first approval test, it does not.
        Assert.Equal({"Selectati Fisierul DXF", "Info", "Import fisier CP v1.0", "Input incorect"}, said)
        Assert.Single(modMain._cpfile.Land.Rows)
        Assert.Equal(4, modMain._cpfile.Land(0).GetPointsRows().Length)
        ' The sample's building is left untouched too.
        Assert.Single(modMain._cpfile.Building.Rows)
    End Sub

    <Fact>
    Public Sub ImportDXFReassociatedBuildingMovesToItsNumber()
        Dim main = NewOwner("FIRST_REGISTRATION")
        Dim f As New frmImportDXF()
        Dim w = f.WizardControl
        AsUser(Sub()
                   f.Show(main)
                   Press(w, w.NextText)
                   f.DlgFile1.FileName = WriteDxf(500000, 400000)
                   f.cmdOpenFile.PerformClick()
                   Press(w, w.NextText)
                   f.cmbLayers.SelectedItem = "TEREN"
                   f.lstEntities.SelectedIndex = 0
                   Press(w, w.NextText)
                   ' These are pairs of list row and building number: row 1 is associated twice,
                   ' first as 1 and then as 3.
                   For Each rowAndNo In {({1, 1}), ({2, 2}), ({1, 3})} ' list row, building number
                       f.lstEntities2.SelectedIndex = rowAndNo(0)
                       f.txtNrConst.Text = CStr(rowAndNo(1))
                       f.cmdAsociate.PerformClick()
                   Next
               End Sub)
        ' The expected list has no C1: the reassociated entry now reads C3 and sits after C2, so
        ' entries follow their numbers.
        Assert.Equal({"TEREN", "C2", "C3"}, f.lstEntities2.Items.Cast(Of ListItems)().Select(Function(i) i.Value))
    End Sub

    <Fact>
    Public Sub ApprovalDxfOutsideRomaniaKeepsTheLandItWouldReplace()
        ' Unlike the first approval test, the sample's land is kept here, so there is one land the
        ' refusal must leave alone.
        Dim main = NewOwner("TECH_APPROVAL")
        Dim f As New frmImportDXFApproval()
        Dim w = f.WizardControl
        Dim said = AsUser(Sub()
                              f.Show(main)
                              Press(w, w.NextText)
                              f.DlgFile1.FileName = WriteDxf(0, 0)
                              f.cmdOpenFile.PerformClick()
                              Press(w, w.NextText)
                              f.cmbLayers.SelectedItem = "TEREN"
                              f.lstEntities.SelectedIndex = 0
                              Press(w, w.NextText)
                              Press(w, w.NextText)
                          End Sub)
        Assert.Equal({"Selectati Fisierul DXF", "Info", "Import fisier CP v1.0", "Input incorect"}, said)
        Assert.Single(modMain._cpfile.Land.Rows)
        Assert.Equal(4, modMain._cpfile.Land(0).GetPointsRows().Length)
    End Sub

    <Fact>
    Public Sub PolylineOutsideRomaniaKeepsTheBuildingsPoints()
        modMain._cpfile = SampleFile.Make()
        Dim building = modMain._cpfile.Building(0)
        Dim f As New frmImportDXFPolyline With {.island = False, .id = building.BUILDINGID}
        Dim w = f.WizardControl
        Dim said = AsUser(Sub()
                              f.Show()
                              Press(w, w.NextText)
                              f.DlgFile1.FileName = WriteDxf(0, 0)
                              f.cmdOpenFile.PerformClick()
                              Press(w, w.NextText)
                              f.cmbLayers.SelectedItem = "CLADIRI"
                              f.lstEntities.SelectedIndex = 1
                              Press(w, w.NextText)
                          End Sub)
        Assert.Equal({"Selectati Fisierul DXF", "Info", "Input incorect"}, said)
        ' The sample building's points keep their numbers 5 to 8.
        Assert.Equal({"5", "6", "7", "8"}, building.GetPointsRows().Select(Function(p) p.NO))
    End Sub

    <Fact>
    Public Sub DxfReaderKeepsClosedPolylinesByLayerAndDropsShortOnes()
        ' The reader is used directly, without a wizard, on the unshifted file.
        Dim dxf As New DXFImport With {.DXFFileName = WriteDxf(0, 0)}
        dxf.ImportDXF()
        Dim read = Enumerable.Range(0, dxf.DXFEntities.Count).Select(Function(i) dxf.DXFEntities(i).Polygon).ToList()
        ' Three entities are expected: the land and the two closed buildings, while the open
        ' two-vertex POLYLINE is not among them.
        Assert.Equal({"TEREN", "CLADIRI", "CLADIRI"}, Enumerable.Range(0, dxf.DXFEntities.Count).Select(Function(i) dxf.DXFEntities(i).LayerName))
        ' Each entity has five points. The land was written with its start repeated, and each
        ' building written with four gets its first point repeated as a fifth, as read(2)'s point
        ' 4 at (20, 5) shows.
        Assert.Equal({5, 5, 5}, read.Select(Function(p) p.Points.Count))
        Assert.Equal({20.0, 5.0}, {read(2).Points(4).X, read(2).Points(4).Y})
        ' The areas are 40 x 30 = 1200, then 10 x 10 = 100 twice.
        Assert.Equal({1200.0, 100.0, 100.0}, read.Select(Function(p) p.Area()))
    End Sub

    ''' <summary>
    ''' Writes a DXF, shifted by (x0, y0): a 40 x 30 land on layer TEREN (an LWPOLYLINE not flagged
    ''' closed that returns to its start); on layer CLADIRI two 10 x 10 buildings flagged closed, an
    ''' LWPOLYLINE (with linetype generation too) and a POLYLINE of VERTEX entities, then an open
    ''' POLYLINE of two vertices.
    ''' </summary>
    Private Shared Function WriteDxf(ByVal x0 As Double, ByVal y0 As Double) As String
        ' Group codes and values are joined with pipes here and turned into CRLF-separated lines
        ' when the file is written.
        Dim dxf As New Text.StringBuilder("0|SECTION|2|ENTITIES")
        ' Writes one entity: code 0 gives its type, 8 its layer and 70 its flags, then 10 and 20
        ' give each x, y. For a POLYLINE, each vertex is preceded by a VERTEX entity and the whole
        ' ends with SEQEND.
        Dim ring = Sub(kind As String, layer As String, flag As Integer, xy As Double())
                       dxf.Append("|0|" & kind & "|8|" & layer & "|70|" & flag)
                       For i = 0 To xy.Length - 1 Step 2
                           If kind = "POLYLINE" Then dxf.Append("|0|VERTEX|8|0")
                           dxf.Append("|10|" & CStr(x0 + xy(i)) & "|20|" & CStr(y0 + xy(i + 1)))
                       Next
                       If kind = "POLYLINE" Then dxf.Append("|0|SEQEND")
                   End Sub
        ring("LWPOLYLINE", "TEREN", 0, {0, 0, 40, 0, 40, 30, 0, 30, 0, 0})
        ' 129 is 1 (closed) plus 128 (linetype generation) in the DXF polyline flags.
        ring("LWPOLYLINE", "CLADIRI", 129, {5, 5, 15, 5, 15, 15, 5, 15})
        ring("POLYLINE", "CLADIRI", 1, {20, 5, 30, 5, 30, 15, 20, 15})
        ' With flag 0 and two vertices at one spot, this is an open polyline too short to keep.
        ring("POLYLINE", "CLADIRI", 0, {0, 0, 0, 0})
        ' GetTempFileName creates an empty file, which WriteAllText overwrites; the path goes back
        ' to the caller and is not deleted here.
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, (dxf.ToString() & "|0|ENDSEC|0|EOF").Replace("|", vbCrLf))
        Return path
    End Function

    ''' <summary>A main form whose operation type is op, over a fresh SampleFile of that type.</summary>
    Private Shared Function NewOwner(ByVal op As String) As frmMain
        ' The form is constructed while no file is loaded, and the sample is put in only
        ' afterwards.
        modMain._cpfile = Nothing
        Dim main As New frmMain()
        Dim ops As New DataTable()
        ops.Columns.Add("DICTIONARYITEMCODE")
        ops.Rows.Add(op)
        ' Binding a one-row table to the combo makes op its selected value.
        main.cmbOperationType.ValueMember = "DICTIONARYITEMCODE"
        main.cmbOperationType.DataSource = ops
        modMain._cpfile = SampleFile.Make()
        ' The file's own operation type is set to match the combo.
        modMain._cpfile.FileDescription(0).OPERATIONTYPE = op
        Return main
    End Function

    ''' <summary>
    ''' Runs the steps while a timer plays the user on each modal dialog they open: Yes or OK on a
    ''' message box, Open on a file dialog (the file already named). Returns the dialogs' captions.
    ''' </summary>
    Private Shared Function AsUser(ByVal steps As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' A WinForms timer ticks on the UI thread, including inside a dialog's modal loop, so it
        ' can answer the dialog while steps is blocked on it.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(d) d.Modal).ToList()
                                       ' Button texts are compared without their & mnemonic marks.
                                       Dim b = AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(x) {"Yes", "OK", "Open"}.Contains(x.Text.Replace("&", "")))
                                       ' The Tag marks a button once pressed, so a dialog still
                                       ' open on the next 50 ms tick is neither clicked nor
                                       ' recorded again.
                                       If b IsNot Nothing AndAlso b.Tag Is Nothing Then
                                           b.Tag = "pressed"
                                           captions.Add(dialog.Text)
                                           b.PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            ' The Using disposes the timer once steps returns, so no dialog opened later is
            ' answered.
            steps()
        End Using
        Return captions
    End Function

    ''' <summary>Presses the wizard's button, once every control of the page shown lies inside that page.</summary>
    Private Shared Sub Press(ByVal wizard As CustomControls.Wizard, ByVal caption As String)
        ' Single throws unless exactly one page is visible.
        Dim page = wizard.Pages.Single(Function(p) p.Visible)
        ' A control whose bounds spill outside the page fails with its page and control names.
        Assert.All(page.Controls.Cast(Of Control)(), Sub(c) Assert.True(page.ClientRectangle.Contains(c.Bounds), page.Name & "." & c.Name))
        ' Finds the first button in the whole wizard, searched through nested controls, whose text
        ' is the caption; callers pass the wizard's own NextText or CancelText.
        AllControls(wizard).OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Walks depth first, listing each control before its children.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
