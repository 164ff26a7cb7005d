' Adds coordinate tools to the main form: reading land or building vertices from the CP points
' table, editing the land's approval, converting all points from Stereo 30 to Stereo 70, and
' moving polylines to and from DXF. The DXF export calls CoordinatesPairsStereo once for the land
' and once per building of currentlandid. Handlers that change _cpfile afterwards call RefreshAll
' or PopulateControls.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'adaugat Aug 2012

    Private Sub CoordinatesPairsStereo(ByRef x As ArrayList, ByRef y As ArrayList, landid As Integer, buildingid As Integer)
        ' Both lists are replaced, so anything the caller passed is discarded. With no matching
        ' points they come back empty, and the export then skips that entity.
        x = New ArrayList
        y = New ArrayList

        ' A positive land id wins. Building points are used only when it is zero or negative, so
        ' callers pass 0 for the unused id.
        If landid > 0 Then
            For Each row As CPXML.PointsRow In _cpfile.Points.Select("IMMOVABLEID=" & landid)
                ' Rounded to coorddecimals places; with 2, 123.456 becomes 123.46.
                x.Add(Math.Round(row.X, coorddecimals))
                y.Add(Math.Round(row.Y, coorddecimals))
            Next
        Else
            For Each row As CPXML.PointsRow In _cpfile.Points.Select("BUILDINGID=" & buildingid)
                x.Add(Math.Round(row.X, coorddecimals))
                y.Add(Math.Round(row.Y, coorddecimals))
            Next
        End If


    End Sub

    Private Sub cmdEditApproval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditApproval.Click
        Dim frm As New frmApproval
        ' An existing approval for the current land is handed to the dialog to edit.
        If _cpfile.Approval.Select("LANDID=" & currentlandid).Length > 0 Then
            frm._currentapproval = _cpfile.Approval.Select("LANDID=" & currentlandid)(0)
        End If
        frm.ShowDialog(Me)
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The row is added only if the land had none, so an edited existing approval is not
            ' inserted twice.
            If _cpfile.Approval.Select("LANDID=" & currentlandid).Length = 0 Then
                _cpfile.Approval.AddApprovalRow(frm._currentapproval)
            End If
            PopulateControls()
        End If
    End Sub

    Private Sub Stereo30BucurestiStereo1970RomaniaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stereo30BucurestiStereo1970RomaniaToolStripMenuItem.Click
        If _cpfile.Points.Count = 0 Then
            MsgBox("Nu exista elemente grafice introduse in fisierul CP.", MsgBoxStyle.Critical, "Conversie in Stereo 70")
            Exit Sub
        End If

        'first verify if it is possible to transform all point to stereo70...
        For Each p As CPXML.PointsRow In _cpfile.Points
            Dim y As Double
            Dim x As Double
            ' This is a dry run over every point. If any one fails, the handler exits before a
            ' coordinate changes, so the file is never half converted.
            Dim res As String = TransDAT.Transform.ST30toST70(p.X, p.Y, y, x)
            If res <> "Done" Then
                MsgBox("Nu se poate converti in Stereo 1970." & vbCrLf & "Eroare:" & res, MsgBoxStyle.Critical, "Conversie in Stereo 70")
                Exit Sub
            End If
        Next

        'really transform all coordinates pairs...
        For Each p As CPXML.PointsRow In _cpfile.Points
            Dim y As Double = 0
            Dim x As Double = 0
            ' Outputs arrive as y then x. They are not rechecked because the first pass already
            ' proved every point converts.
            Dim res As String = TransDAT.Transform.ST30toST70(p.X, p.Y, y, x)
            p.X = x
            p.Y = y
        Next

        MsgBox("Toate coordonatele au fost translatate cu succes in Stereo70.", MsgBoxStyle.Information, "Conversie in Stereo 70")
        RefreshAll()
    End Sub

    'added Aug 2012
    'export to DXF
    ''' <summary>
    ''' From mnuExportDXF the whole immovable is written; from ExportPolilinieInDXF only the entity
    ''' chosen in lstEntities, named by the first word of its item: "Teren" or "C" plus BUILDNO.
    ''' </summary>
    Private Sub mnuExportDXF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportDXF.Click, ExportPolilinieInDXFToolStripMenuItem.Click
        Dim dxfo As New DXFExport
        Dim entitate As String = ""
        If lstImmovables.SelectedIndex < 0 Then Exit Sub
        If sender Is ExportPolilinieInDXFToolStripMenuItem Then
            If lstEntities.SelectedIndex < 0 Then Exit Sub
            ' Takes the first word of the label: "C2 ..." gives "C2", matched against "C" &
            ' BUILDNO, and "Teren" selects only the land. It stays empty for the whole-immovable
            ' export.
            entitate = Split(lstEntities.Text, " ")(0)
        End If
        Dim diag As New SaveFileDialog
        diag.Title = "Denumirea fisierului DXF"
        diag.OverwritePrompt = True
        diag.Filter = "Fisier DXF|*.dxf"
        diag.FileName = "imobil.dxf"
        If diag.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dxfo.Filename = diag.FileName
            ' The tables section declaring the three layers and their colour numbers must close
            ' before the entities section opens. EndDXF finishes the file.
            dxfo.StartDXF()
            dxfo.StartTablesSectionDXF()
            dxfo.WriteNewLayerDXF("0", 255)
            dxfo.WriteNewLayerDXF("teren", 50)
            dxfo.WriteNewLayerDXF("constructii", 200)
            dxfo.EndSectionDXF()
            dxfo.StartEntitiesSectionDXF()

            'write entities here
            'write the land
            Dim xcoords As New ArrayList
            Dim ycoords As New ArrayList
            'ATENTIE la noul mod de calcul al coordonatelor
            Me.CoordinatesPairsStereo(xcoords, ycoords, currentlandid, 0)
            If xcoords.Count > 0 And (entitate = "" Or entitate = "Teren") Then dxfo.WritePolylineDXF(xcoords, ycoords, True, "teren", 50)

            Dim rows() As DataRow
            rows = _cpfile.Building.Select("LANDID=" & currentlandid)
            For i As Integer = 0 To rows.Length - 1
                Dim idCladire As Integer
                Dim cladire As CPXML.BuildingRow
                cladire = rows(i)
                idCladire = cladire.BUILDINGID
                xcoords = New ArrayList
                ycoords = New ArrayList
                'ATENTIE la noul mod de calcul al coordonatelor
                Me.CoordinatesPairsStereo(xcoords, ycoords, 0, idCladire)
                ' Each building gets fresh lists and its own polyline on the constructii layer. A
                ' building without points is skipped.
                If xcoords.Count > 0 And (entitate = "" Or entitate = "C" & cladire.BUILDNO) Then dxfo.WritePolylineDXF(xcoords, ycoords, True, "constructii", 200)
            Next


            dxfo.EndSectionDXF()
            dxfo.EndDXF()
        End If
    End Sub

    Private Sub ImportPolilinieDinDXFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportPolilinieDinDXFToolStripMenuItem.Click
        If lstEntities.SelectedIndex < 0 Then Exit Sub
        Dim frmImport As New frmImportDXFPolyline
        ' Item 0 is the land; any other item is a building, found by its label as mnuFilter does.
        frmImport.island = (lstEntities.SelectedIndex = 0)
        If frmImport.island Then
            frmImport.id = currentlandid
        Else
            ' A label "c3 ..." becomes "C3", then "3", selecting BUILDNO=3 on the current land.
            ' The first matching row gives the BUILDINGID.
            frmImport.id = CType(_cpfile.Building.Select("LANDID=" & currentlandid & " AND BUILDNO=" & Replace(UCase(Split(lstEntities.Text, " ")(0)), "C", ""))(0), CPXML.BuildingRow).BUILDINGID
        End If
        If frmImport.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then RefreshAll()
    End Sub

End Class
