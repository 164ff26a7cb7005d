Imports System.Reflection

''' <summary>frmMain's menus, toolbars and controls, used as a user would.</summary>
Public Class MainEventsTests

    ''' <summary>
    ''' These flags select instance members that are not public, for the protected On... methods and
    ''' private fields reached below.
    ''' </summary>
    Private Const NonPublic As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The program's default frmMain, started afresh (no file) with the surveyor set.</summary>
    Private Shared Function StartMain() As frmMain
        Return MainFormHelper.Open()
    End Function

    ''' <summary>StartMain with SampleFile open as UPDATE_DATA_LAND, for which it is valid.</summary>
    Private Shared Function OpenSample() As frmMain
        Dim f As frmMain = StartMain()
        ' The module-level file is replaced after the form starts, so RefreshAll is needed to show
        ' it.
        _cpfile = SampleFile.Make()
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        f.RefreshAll()
        Return f
    End Function

    ''' <summary>
    ''' Runs body; each modal form it opens is handed to act (if any), recorded, and closed if still
    ''' open — from a WinForms timer, which ticks inside the modal loop.
    ''' </summary>
    Private Shared Function Modal(ByVal body As Action, Optional ByVal act As Action(Of Form) = Nothing) As List(Of Form)
        Dim seen As New List(Of Form)
        ' The timer ticks every 200 ms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' The validation list is read once its run has ended and enabled OK.
                                   If TypeOf d Is frmSalvare AndAlso Not CType(d, frmSalvare).cmdOk.Enabled Then Continue For
                                   ' Forms already in seen are skipped, so each modal form is
                                   ' handed to act once however many ticks it stays open.
                                   If d.Modal And d.Visible And Not seen.Contains(d) Then
                                       seen.Add(d)
                                       ' act may set DialogResult, which ends the modal loop and
                                       ' hides the form; one still visible is closed, which makes
                                       ' ShowDialog return Cancel.
                                       If act IsNot Nothing Then act(d)
                                       If d.Visible Then d.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            body()
        Finally
            ' The timer is disposed in the Finally so it stops even when body throws.
            t.Dispose()
        End Try
        Return seen
    End Function

    Private Shared Function TempFile(ByVal ext As String) As String
        ' Builds a new unique name in the temp folder without creating the file, so a later
        ' File.Exists shows the program wrote it.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
    End Function

    ''' <summary>Calls the control's protected On... method, as the control does for a user's action.</summary>
    Private Shared Sub Raise(ByVal control As Object, ByVal method As String, ByVal ParamArray args As Object())
        ' The overload is found from the runtime types of args, so these must be non-null and
        ' match the parameter types exactly; OnDataError, for example, is reached with a Boolean
        ' and its event args.
        control.GetType().GetMethod(method, NonPublic Or BindingFlags.Public, Nothing, args.Select(Function(a) a.GetType()).ToArray(), Nothing).Invoke(control, args)
    End Sub

    Private Shared Function Entities(ByVal f As frmMain) As String()
        ' Keeps the first space-separated word of each list entry, for example Teren or C1.
        Return f.lstEntities.Items.Cast(Of Object).Select(Function(x) Split(x.ToString, " ")(0)).ToArray()
    End Function

    <Fact>
    Public Sub Iesire_ClosesTheWindow_AfterTheOfferToSave()
        Dim f As frmMain = OpenSample()
        ' With a file open, leaving offers to save, and Modal closes that offer unanswered.
        Dim seen = Modal(Sub() f.IesireToolStripMenuItem.PerformClick())
        Assert.Equal("Salvare la iesire", seen.Single().Text)
        Assert.True(f.Visible) ' the offer was dismissed: Cancel keeps the window
        ' A fresh start with no file open is expected to close without asking, disposing the form.
        f = StartMain()
        f.IesireToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub SalvareTemporara_WritesTheFileUnvalidated_AndDeschideReadsItBack()
        Dim f As frmMain = OpenSample()
        _cpfile.Person.Clear() ' a file that would not pass validation
        Dim tmp As String = TempFile(".cptmp")
        ' The temporary save is expected to write the file even so.
        Modal(Sub() f.tsmSalvareTemporara.PerformClick(), Sub(d) ChooseFile(d, tmp))
        Assert.True(File.Exists(tmp))
        f = StartMain()
        ' Opened from a fresh start, the reloaded file fills the lists and enables the tabs.
        Modal(Sub() f.tsmDeschideSalvareTemporara.PerformClick(), Sub(d) ChooseFile(d, tmp))
        Assert.Equal(0, _cpfile.Person.Count)
        ' The eight points are the land's four and C1's four.
        Assert.Equal(8, _cpfile.Points.Count)
        Assert.Equal(1, f.lstImmovables.Items.Count)
        Assert.Equal({"Teren", "C1"}, Entities(f))
        Assert.True(f.tabOptions.Enabled)
    End Sub

    <Fact>
    Public Sub Validare_MenuAndToolbar_ShowTheValidationList_WithoutSaving()
        Dim f As frmMain = OpenSample()
        _cpfile.Deed.Clear()
        ' The menu item and the toolbar button must each open the list.
        For Each item As ToolStripItem In New ToolStripItem() {f.ValidareToolStripMenuItem, f.ToolStripButton1}
            Dim errors As New List(Of String)
            ' Each error's message is in the row's second subitem.
            Dim seen = Modal(Sub() item.PerformClick(), Sub(d) errors.AddRange(CType(d, frmSalvare).lstErrors.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text)))
            ' The validation list is owned by the main form.
            Assert.Same(f, CType(seen.Single(), frmSalvare).Owner)
            Assert.Contains("Nu sunt introduse acte juridice.", errors)
        Next
        ' Saving puts a dash and the file name in the title, as the last test shows.
        Assert.DoesNotContain(" - ", f.Text) ' no file name in the title: nothing saved
    End Sub

    <Fact>
    Public Sub Ajutor_ShowsTheHelpPage_AndInformatiiShowsFrmInfo()
        Dim f As frmMain = OpenSample()
        f.AjutorToolStripMenuItem1.PerformClick()
        ' The help window is not modal, so it is found among the main form's owned forms.
        Dim ajutor As Form = f.OwnedForms.Single()
        Assert.Equal("Ajutor", ajutor.Text)
        Assert.IsType(Of WebBrowser)(ajutor.Controls(0))
        ajutor.Close()
        f.InformatiiToolStripMenuItem1.PerformClick()
        Assert.IsType(Of frmInfo)(f.OwnedForms.Single())
        f.OwnedForms.Single().Close()
    End Sub

    <Fact>
    Public Sub ActualizareLaPornire_IsStoredInConfig()
        Dim f As frmMain = StartMain()
        ' config.xml sits next to the program. Each click flips AutoUpdate between 1 and 0, while
        ' the other settings stay in the file.
        Dim config As String = Path.Combine(Application.StartupPath, "config.xml")
        f.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.PerformClick()
        Assert.Contains("<AutoUpdate>1</AutoUpdate>", File.ReadAllText(config))
        f.RealizeazaActualizareLaPornireaAplicatieiToolStripMenuItem.PerformClick()
        Assert.Contains("<AutoUpdate>0</AutoUpdate>", File.ReadAllText(config))
        Assert.Contains("<NumeAutorizat>Ion Popescu</NumeAutorizat>", File.ReadAllText(config))
    End Sub

    <Fact>
    Public Sub AdaugaConstructie_AddsAndListsIt_EditeazaDenumire_RenumbersTheSelectedOne()
        Dim f As frmMain = OpenSample()
        ' act fills in the building the dialog is editing and sets DialogResult OK, which closes
        ' the dialog.
        Modal(Sub() f.AdaugaConstructieToolStripMenuItem.PerformClick(),
              Sub(d)
                  Dim b As CPXML.BuildingRow = CType(d, frmCladire).currentBuilding
                  b.LANDID = f.currentlandid
                  b.BUILDNO = 2
                  b.ISLEGAL = True
                  d.DialogResult = DialogResult.OK
              End Sub)
        Assert.Equal(2, _cpfile.Building.Count)
        Assert.Equal({"Teren", "C1", "C2"}, Entities(f))
        ' Index 1 is C1, which follows Teren.
        f.lstEntities.SelectedIndex = 1
        Dim edited As CPXML.BuildingRow = Nothing
        Modal(Sub() f.EditeazaDenumireToolStripMenuItem.PerformClick(),
              Sub(d)
                  edited = CType(d, frmCladire).currentBuilding
                  edited.BUILDNO = 7
                  d.DialogResult = DialogResult.OK
              End Sub)
        Assert.Same(_cpfile.Building(0), edited)
        ' Renumbered to 7, the building is now listed after C2.
        Assert.Equal({"Teren", "C2", "C7"}, Entities(f))
        ' The map's polygon is renamed along with it and keeps the I1 prefix.
        Assert.Contains("I1- C7", f.VIEWMAP.Elements.Cast(Of PolygonGDI).Select(Function(p) p.Name))
    End Sub

    <Fact>
    Public Sub PolilinieDXF_ImportOpensTheWizardForTheEntity_ExportWritesOnlyItsPolygon()
        Dim f As frmMain = OpenSample()
        Dim wizard As frmImportDXFPolyline = Nothing
        ' Entity 0 is the land, so the wizard gets island True and the current land's ID.
        f.lstEntities.SelectedIndex = 0
        Modal(Sub() f.ImportPolilinieDinDXFToolStripMenuItem.PerformClick(), Sub(d) wizard = d)
        Assert.True(wizard.island)
        Assert.Equal(f.currentlandid, wizard.id)
        f.lstEntities.SelectedIndex = 1
        ' Entity 1 is C1, so the wizard gets island False and the building's ID.
        Modal(Sub() f.ImportPolilinieDinDXFToolStripMenuItem.PerformClick(), Sub(d) wizard = d)
        Assert.False(wizard.island)
        Assert.Equal(_cpfile.Building(0).BUILDINGID, wizard.id)

        Dim dxf As String = TempFile(".dxf")
        ' C1, still selected, is the polyline exported.
        Modal(Sub() f.ExportPolilinieInDXFToolStripMenuItem.PerformClick(), Sub(d) ChooseFile(d, dxf))
        Dim lines As String() = File.ReadAllLines(dxf)
        Assert.Equal(1, lines.Count(Function(l) l = "POLYLINE"))
        Assert.Equal(5, lines.Count(Function(l) l = "VERTEX")) ' C1's four points, closed
        ' Nothing from the ENTITIES section onward contains teren, so the land is not exported.
        Assert.DoesNotContain("teren", lines.SkipWhile(Function(l) l <> "ENTITIES"))
    End Sub

    <Fact>
    Public Sub SelectSelectZoomFilter_AndTheCleanButtons()
        Dim f As frmMain = OpenSample()
        ' The zoom is read through the map's private _transform field.
        Dim zoom = Function() CType(GetType(MapControl).GetField("_transform", NonPublic).GetValue(f.VIEWMAP), MapControl.Transform).ZoomValue
        Dim selected = Function() f.VIEWMAP.Elements.Cast(Of PolygonGDI).Where(Function(p) p.Selected).Select(Function(p) p.Name).ToArray()
        f.lstEntities.SelectedIndex = 0
        Dim before As Single = zoom()
        ' Select highlights the entity without changing the zoom; SelectZoom below also zooms in.
        f.mnuSelect.PerformClick()
        Assert.Equal({"I1- Teren"}, selected())
        Assert.Equal(before, zoom())
        Assert.True(f.tlbCleanSelection.Enabled)
        f.tlbCleanSelection.PerformClick()
        Assert.Empty(selected())
        Assert.False(f.tlbCleanSelection.Enabled)
        f.lstEntities.SelectedIndex = 1
        f.mnuSelectZoom.PerformClick()
        Assert.Equal({"I1- C1"}, selected())
        Assert.True(zoom() > before)
        ' Filtering enables its clean button, which clears the filter and then disables itself.
        f.mnuFilter.PerformClick()
        Assert.True(f.tlbCleanFilter.Enabled)
        f.tlbCleanFilter.PerformClick()
        Assert.False(f.VIEWMAP.Filtered)
        Assert.False(f.tlbCleanFilter.Enabled)
    End Sub

    <Fact>
    Public Sub EroriTopologie_ShowsOrHidesTheErrors()
        Dim f As frmMain = StartMain()
        _cpfile = SampleFile.Make()
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        ' Only building points have a BUILDINGID. Moved 100 along X past the 40-wide land, C1 lies
        ' wholly outside it.
        For Each p As CPXML.PointsRow In _cpfile.Points.Select("BUILDINGID IS NOT NULL")
            p.X += 100 ' C1 now lies outside its land
        Next
        f.RefreshAll()
        Assert.NotEmpty(f.VIEWMAP.Errors)
        ' Each click toggles whether the map shows its errors.
        f.tlbchkTopology.PerformClick()
        Assert.False(f.VIEWMAP.ShowErrors)
        f.tlbchkTopology.PerformClick()
        Assert.True(f.VIEWMAP.ShowErrors)
    End Sub

    <Fact>
    Public Sub CoordinatesPopup_CopyDeleteInsert()
        Dim f As frmMain = OpenSample()
        f.lstEntities.SelectedIndex = 0
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        ' The grid is found by name with a recursive search.
        Dim grid As DataGridView = CType(f.Controls.Find("dgCoords", True).Single(), DataGridView) ' Private in the designer
        ' A right-button release over the grid opens the coordinates popup.
        Raise(grid, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0))
        Assert.True(f.popupCoordonate.Visible)
        f.popupCoordonate.Close()

        f.mnuCopiazaCoor.PerformClick()
        ' The land's points (0,0), (40,0), (40,30) and (0,30) are copied one per line, each as two
        ' three-decimal values split by a tab.
        Assert.Equal("00.000" & vbTab & "00.000" & vbCrLf & "40.000" & vbTab & "00.000" & vbCrLf & "40.000" & vbTab & "30.000" & vbCrLf & "00.000" & vbTab & "30.000" & vbCrLf, Clipboard.GetText())
        grid.CurrentCell = grid.Rows(1).Cells(1)
        ' Deleting the current row, (40, 0), renumbers the rest 1 to 3.
        f.mnuStergePctCoor.PerformClick()
        Dim xy = Function() grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & ":" & CDbl(r.Cells(1).Value) & "," & CDbl(r.Cells(2).Value)).ToArray()
        Assert.Equal({"1:0,0", "2:40,30", "3:0,30"}, xy())
        grid.CurrentCell = grid.Rows(1).Cells(1)
        ' The copied points take numbers 2 to 5, and the old rows 2 and 3 become 6 and 7.
        f.mnuInserareCoord.PerformClick() ' the four copied points go in before row 2
        Assert.Equal({"1:0,0", "2:0,0", "3:40,0", "4:40,30", "5:0,30", "6:40,30", "7:0,30"}, xy())
    End Sub

    <Fact>
    Public Sub CoordinatesPopup_InsertAfterARightClickOnTheCurrentCell_PastesAllPoints()
        Dim f As frmMain = OpenSample()
        f.tabPrincipal.SelectedIndex = 1 ' the grid in view
        f.lstEntities.SelectedIndex = 0
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        Dim grid As DataGridView = CType(f.Controls.Find("dgCoords", True).Single(), DataGridView)
        ' Row 4 is the grid's new row, after the land's four points.
        grid.CurrentCell = grid.Rows(4).Cells(1) ' the new row's Nord, clicked once
        Dim cell = grid.GetCellDisplayRectangle(1, 4, False)
        Dim rightClick As New MouseEventArgs(MouseButtons.Right, 1, cell.X + 5, cell.Y + 5, 0)
        ' Mono's X11 driver holds the pressed buttons: a user's right click sets them before MouseDown.
        Dim pressed As FieldInfo = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("MouseState", BindingFlags.NonPublic Or BindingFlags.Static)
        ' The pressed button is set for MouseDown only and reset before MouseUp, as a real press
        ' and release would leave it.
        pressed.SetValue(Nothing, MouseButtons.Right)
        Raise(grid, "OnMouseDown", rightClick)
        pressed.SetValue(Nothing, MouseButtons.None)
        Raise(grid, "OnMouseUp", rightClick)
        ' The clipboard holds three tab-separated pairs, one per line.
        Clipboard.SetText("1" & vbTab & "2" & vbCrLf & "3" & vbTab & "4" & vbCrLf & "5" & vbTab & "6" & vbCrLf)
        f.mnuInserareCoord.PerformClick() ' from the open menu
        ' With the new row current, the pasted pairs are appended as points 5 to 7 after the four
        ' kept.
        Assert.Equal({"1:0,0", "2:40,0", "3:40,30", "4:0,30", "5:1,2", "6:3,4", "7:5,6"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & ":" & CDbl(r.Cells(1).Value) & "," & CDbl(r.Cells(2).Value)))
    End Sub

    <Fact>
    Public Sub DataError_OnDeedsAndIndividualUnits_IsKeptFromTheErrorDialog()
        Dim f As frmMain = OpenSample()
        For Each grid As DataGridView In New DataGridView() {f.dgDeeds, f.dgIndividualUnit}
            ' The error is raised for column 2, row 0, in the Formatting and Display contexts.
            Dim e As New DataGridViewDataErrorEventArgs(New ArgumentException("DataGridViewComboBoxCell value is not valid."), 2, 0, DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.Display)
            ' The True picks the OnDataError overload that takes a Boolean before the event args.
            Dim seen = Modal(Sub() Raise(grid, "OnDataError", True, e))
            Assert.Empty(seen)
            ' The error is expected to be cancelled, with no dialog opened.
            Assert.True(e.Cancel)
        Next
    End Sub

    <Fact>
    Public Sub ChosenBuilding_ShowsItsIndividualUnitsAndCommonParts()
        Dim f As frmMain = OpenSample()
        ' Adds a second building with area 20, two individual units and the common part SCARA.
        Dim b2 As CPXML.BuildingRow = _cpfile.Building.AddBuildingRow(_cpfile.Land(0), Nothing, 2, 20, 20, "CL", 1, 2, 0, "", True, 20, "100-C2", 0)
        _cpfile.IU.AddIURow(b2, 1, "", "1", "", 10, 10, "", "", "", "", "", "", "", "100-C2-U1")
        _cpfile.IU.AddIURow(b2, 1, "", "2", "", 10, 10, "", "", "", "", "", "", "", "100-C2-U2")
        _cpfile.BuildingCommonParts.AddBuildingCommonPartsRow(b2, "SCARA")
        f.RefreshAll()
        ' The first building is shown at first, with the sample's one unit and its part; each part
        ' is followed by a comma and space.
        Assert.Equal(1, f.dgIndividualUnit.Rows.Count)
        Assert.Equal("ACOPERIS, ", f.txtCommonParts.Text)
        ' Choosing the second building shows its two units and SCARA.
        f.lstBuildings.SelectedIndex = 1
        Assert.Equal(2, f.dgIndividualUnit.Rows.Count)
        Assert.Equal("SCARA, ", f.txtCommonParts.Text)
    End Sub

    <Fact>
    Public Sub WhileCoordinatesAreEdited_TheTabsStayOnDateGrafice()
        Dim f As frmMain = OpenSample()
        f.lstEntities.SelectedIndex = 0
        f.EditeazaCoordonateToolStripMenuItem.PerformClick()
        ' Selecting pgTextual, index 1, while coordinates are being edited is expected to be
        ' cancelled.
        Dim e As New TabControlCancelEventArgs(f.pgTextual, 1, False, TabControlAction.Selecting)
        Raise(f.tabOptions, "OnSelecting", e)
        Assert.True(e.Cancel)
        ' Leaving the entity editor allows the same selection.
        f.btExitEntity.PerformClick()
        e = New TabControlCancelEventArgs(f.pgTextual, 1, False, TabControlAction.Selecting)
        Raise(f.tabOptions, "OnSelecting", e)
        Assert.False(e.Cancel)
    End Sub

    <Fact>
    Public Sub MovingTheSecondSplitter_RepaintsTheWindow()
        Dim f As frmMain = OpenSample()
        Dim invalidated As Boolean = False
        AddHandler f.Invalidated, Sub() invalidated = True
        ' Moving SplitContainer2's splitter is expected to invalidate the whole form.
        Raise(f.SplitContainer2, "OnSplitterMoved", New SplitterEventArgs(10, 200, 10, 200))
        Assert.True(invalidated)
    End Sub

    <Fact>
    Public Sub Salveaza_OnAFreshStart_AsksWhereToSave()
        Dim f As frmMain = StartMain()
        _cpfile = SampleFile.Make() ' what the user entered, valid for its operation
        _cpfile.FileDescription(0).OPERATIONTYPE = "UPDATE_DATA_LAND"
        f.RefreshAll()
        Dim saved As String = TempFile(".cpxml")
        ' Modal closes the validation list as it is, while every other dialog, the save dialog
        ' among them, gets the chosen path.
        Dim seen = Modal(Sub() f.SalveazaToolStripMenuItem.PerformClick(), Sub(d) If TypeOf d IsNot frmSalvare Then ChooseFile(d, saved))
        Assert.True(File.Exists(saved))
        ' The title then ends with a dash and the path saved.
        Assert.EndsWith(" - " & saved, f.Text)
        Dim back As New CPXML
        back.ReadXml(saved)
        ' The saved file reads back with all eight points.
        Assert.Equal(8, back.Points.Count)
    End Sub
End Class
