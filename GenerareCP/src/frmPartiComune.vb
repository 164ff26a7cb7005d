''' <summary>
''' Lets the user choose which common-part types from the dictionary are attached to one building,
''' editing rows of _cpfile.BuildingCommonParts directly. On load, one list shows the building's
''' current parts and the other shows the COMMONPARTS entries of the _nomenclator DICTIONARY table.
''' Each add or remove handler changes the shared table first and then rebinds the parts list to a
''' fresh filtered, sorted copy, because the list shows a copy and would not see the change
''' otherwise. Types are stored lowercased and matched by building ID and type, so one building does
''' not get the same type twice. currentBuildingID must be set before the form loads.
''' </summary>
Public Class frmPartiComune

    ''' <summary>
    ''' ID of the building whose common parts are shown and edited; every filter reads it, so the
    ''' caller sets it before the form is shown.
    ''' </summary>
    Public currentBuildingID As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmPartiComune_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with no result, so a caller sees OK only after cmdOk is pressed.
        Me.DialogResult = Windows.Forms.DialogResult.None

        PopulateControls()

    End Sub

    Private Sub PopulateControls()
        Dim dtPartiComune As DataTable

        ' Binds to a copy rather than the shared table, so later changes to _cpfile stay hidden
        ' until the list is rebound; every handler below repeats this block after editing.
        dtPartiComune = _cpfile.BuildingCommonParts.Copy
        dtPartiComune.DefaultView.RowFilter = "BUILDINGID=" & currentBuildingID
        dtPartiComune.DefaultView.Sort = "COMMONPARTTYPE"
        Me.lstCommonParts.ValueMember = "BUILDINGCOMMONPARTID"
        Me.lstCommonParts.DisplayMember = "COMMONPARTTYPE"
        Me.lstCommonParts.DataSource = dtPartiComune

        Dim dv As DataView

        ' The dictionary list also shows a copy, filtered to COMMONPARTS entries and sorted by
        ' name; its items are DataRowView objects, which the add handlers cast to read
        ' DICTIONARYITEMNAME.
        dv = _nomenclator.Tables("DICTIONARY").Copy.DefaultView

        dv.RowFilter = "DICTIONARYCODE='COMMONPARTS'"
        dv.Sort = "DICTIONARYITEMNAME"

        Me.lstCommonPartType.ValueMember = "DICTIONARYITEMNAME"
        Me.lstCommonPartType.DisplayMember = "DICTIONARYITEMNAME"
        Me.lstCommonPartType.DataSource = dv

    End Sub

    Private Sub cmdAddSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSelected.Click
        Dim cpRow As CPXML.BuildingCommonPartsRow
        Dim dtPartiComune As DataTable

        If Me.lstCommonPartType.SelectedItems.Count = 0 Then
            MsgBox("Selectati una sau mai multe parti comune pentru a adauga.", MsgBoxStyle.Information, "Adauga parti comune")
            Exit Sub
        End If

        For i As Integer = 0 To Me.lstCommonPartType.SelectedItems.Count - 1
            ' Adds only types the building lacks: the name is lowercased the same way it is
            ' stored, and single quotes are doubled to keep the filter expression valid, so a name
            ' a'b is searched as 'a''b'.
            If _cpfile.BuildingCommonParts.Select("BUILDINGID=" & currentBuildingID & " AND COMMONPARTTYPE='" & LCase(DirectCast(lstCommonPartType.SelectedItems(i), DataRowView).Item("DICTIONARYITEMNAME").ToString).Replace("'", "''") & "'").Length = 0 Then
                cpRow = _cpfile.BuildingCommonParts.NewBuildingCommonPartsRow
                cpRow.BUILDINGID = currentBuildingID
                cpRow.COMMONPARTTYPE = LCase(DirectCast(lstCommonPartType.SelectedItems(i), DataRowView).Item("DICTIONARYITEMNAME").ToString)
                _cpfile.BuildingCommonParts.AddBuildingCommonPartsRow(cpRow)
            End If
        Next

        ' Rebuilds the list from a new copy so the rows just added appear, in type order.
        dtPartiComune = _cpfile.BuildingCommonParts.Copy
        dtPartiComune.DefaultView.RowFilter = "BUILDINGID=" & currentBuildingID
        dtPartiComune.DefaultView.Sort = "COMMONPARTTYPE"
        Me.lstCommonParts.ValueMember = "BUILDINGCOMMONPARTID"
        Me.lstCommonParts.DisplayMember = "COMMONPARTTYPE"
        Me.lstCommonParts.DataSource = dtPartiComune

        ' Leaves the dictionary list with nothing selected, ready for the next pick; the parts
        ' list gets its first row selected only when it has rows.
        Me.lstCommonPartType.SelectedIndex = 0
        Me.lstCommonPartType.SelectedItems.Clear()
        If Me.lstCommonParts.Items.Count > 0 Then
            Me.lstCommonParts.SelectedItems.Clear()
            Me.lstCommonParts.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAll.Click
        Dim cpRow As CPXML.BuildingCommonPartsRow
        Dim dtPartiComune As DataTable

        ' Same as adding the selection, but walks every dictionary entry shown; entries already
        ' attached are skipped, so pressing it twice adds nothing more.
        For i As Integer = 0 To Me.lstCommonPartType.Items.Count - 1
            If _cpfile.BuildingCommonParts.Select("BUILDINGID=" & currentBuildingID & " AND COMMONPARTTYPE='" & LCase(DirectCast(lstCommonPartType.Items(i), DataRowView).Item("DICTIONARYITEMNAME").ToString).Replace("'", "''") & "'").Length = 0 Then
                cpRow = _cpfile.BuildingCommonParts.NewBuildingCommonPartsRow
                cpRow.BUILDINGID = currentBuildingID
                cpRow.COMMONPARTTYPE = LCase(DirectCast(lstCommonPartType.Items(i), DataRowView).Item("DICTIONARYITEMNAME").ToString)
                _cpfile.BuildingCommonParts.AddBuildingCommonPartsRow(cpRow)
            End If
        Next

        dtPartiComune = _cpfile.BuildingCommonParts.Copy
        dtPartiComune.DefaultView.RowFilter = "BUILDINGID=" & currentBuildingID
        dtPartiComune.DefaultView.Sort = "COMMONPARTTYPE"
        Me.lstCommonParts.ValueMember = "BUILDINGCOMMONPARTID"
        Me.lstCommonParts.DisplayMember = "COMMONPARTTYPE"
        Me.lstCommonParts.DataSource = dtPartiComune

        Me.lstCommonPartType.SelectedIndex = 0
        Me.lstCommonPartType.SelectedItems.Clear()
        If Me.lstCommonParts.Items.Count > 0 Then
            Me.lstCommonParts.SelectedItems.Clear()
            Me.lstCommonParts.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdRemoveSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveSelected.Click
        Dim dtPartiComune As DataTable
        Dim partitype As DataRowView

        If Me.lstCommonParts.SelectedItems.Count = 0 Then
            MsgBox("Selectati una sau mai multe parti comune pentru a sterge.", MsgBoxStyle.Information, "Stergere parti comune")
            Exit Sub
        End If

        ' Looping over the list's selection while deleting from _cpfile works because the list is
        ' bound to a copy, which the deletions do not touch until the rebinding below.
        For Each partitype In Me.lstCommonParts.SelectedItems
            ' Finds the shared-table row by building and lowercased type and removes the first
            ' match.
            _cpfile.BuildingCommonParts.Rows.Remove(_cpfile.BuildingCommonParts.Select("BUILDINGID=" & currentBuildingID & " and COMMONPARTTYPE='" & LCase(partitype.Item("COMMONPARTTYPE").ToString).Replace("'", "''") & "'")(0))
        Next

        dtPartiComune = _cpfile.BuildingCommonParts.Copy
        dtPartiComune.DefaultView.RowFilter = "BUILDINGID=" & currentBuildingID
        dtPartiComune.DefaultView.Sort = "COMMONPARTTYPE"
        Me.lstCommonParts.ValueMember = "BUILDINGCOMMONPARTID"
        Me.lstCommonParts.DisplayMember = "COMMONPARTTYPE"
        Me.lstCommonParts.DataSource = dtPartiComune

        Me.lstCommonPartType.SelectedIndex = 0
        Me.lstCommonPartType.SelectedItems.Clear()
        If Me.lstCommonParts.Items.Count > 0 Then
            Me.lstCommonParts.SelectedItems.Clear()
            Me.lstCommonParts.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveAll.Click
        Dim partiComune As CPXML.BuildingCommonPartsRow
        Dim dtPartiComune As DataTable

        ' Select returns an array, so rows can be removed from the table inside this loop without
        ' disturbing the enumeration.
        For Each partiComune In _cpfile.BuildingCommonParts.Select("BUILDINGID=" & currentBuildingID)
            _cpfile.BuildingCommonParts.RemoveBuildingCommonPartsRow(partiComune)
        Next

        dtPartiComune = _cpfile.BuildingCommonParts.Copy
        dtPartiComune.DefaultView.RowFilter = "BUILDINGID=" & currentBuildingID
        dtPartiComune.DefaultView.Sort = "COMMONPARTTYPE"
        Me.lstCommonParts.ValueMember = "BUILDINGCOMMONPARTID"
        Me.lstCommonParts.DisplayMember = "COMMONPARTTYPE"
        Me.lstCommonParts.DataSource = dtPartiComune

        Me.lstCommonPartType.SelectedIndex = 0
        Me.lstCommonPartType.SelectedItems.Clear()
        If Me.lstCommonParts.Items.Count > 0 Then
            Me.lstCommonParts.SelectedItems.Clear()
            Me.lstCommonParts.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Edits are already in _cpfile whatever result the caller sees; this only reports OK and
        ' closes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
