' A results dialog for validating a save, whose checks work on the tables of _cpfile: Land,
' Points, Parcel, Building and Person. Each check returns a string array whose element 0 is "true"
' or "false", followed by identifiers of the offending rows. esteTextualValid reads one such array
' and turns each reported entry into a row of lstErrors through adaugaEroare. lstErrors is grouped
' into Erori, Atentionari and Fisier Valid, and selecting a row is meant to pair with the
' read-only details box under the splitter.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form

    Private booOk As Boolean = True
    Public fValidariCp As ValidariCP

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Erori", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Atentionari", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Fisier Valid", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalvare))
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.pgbProgres = New System.Windows.Forms.ProgressBar
        Me.cmdOk = New System.Windows.Forms.Button
        Me.lstErrors = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtDetails = New System.Windows.Forms.TextBox
        Me.pnlButtons.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.pgbProgres)
        Me.pnlButtons.Controls.Add(Me.cmdOk)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 366)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(428, 64)
        Me.pnlButtons.TabIndex = 26
        '
        'pgbProgres
        '
        Me.pgbProgres.Dock = System.Windows.Forms.DockStyle.Top
        Me.pgbProgres.Location = New System.Drawing.Point(0, 0)
        Me.pgbProgres.Maximum = 0
        Me.pgbProgres.Name = "pgbProgres"
        Me.pgbProgres.Size = New System.Drawing.Size(428, 21)
        Me.pgbProgres.TabIndex = 7
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(354, 29)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(65, 26)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'lstErrors
        '
        Me.lstErrors.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstErrors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstErrors.FullRowSelect = True
        Me.lstErrors.GridLines = True
        ListViewGroup1.Header = "Erori"
        ListViewGroup1.Name = "Erori"
        ListViewGroup2.Header = "Atentionari"
        ListViewGroup2.Name = "Atentionari"
        ListViewGroup2.Tag = "Atentionari"
        ListViewGroup3.Header = "Fisier Valid"
        ListViewGroup3.Name = "FisierValid"
        Me.lstErrors.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3})
        Me.lstErrors.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstErrors.Location = New System.Drawing.Point(0, 0)
        Me.lstErrors.MultiSelect = False
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.ShowItemToolTips = True
        Me.lstErrors.Size = New System.Drawing.Size(428, 220)
        Me.lstErrors.SmallImageList = Me.imgList
        Me.lstErrors.TabIndex = 27
        Me.lstErrors.UseCompatibleStateImageBehavior = False
        Me.lstErrors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 75
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Eroare"
        Me.ColumnHeader2.Width = 172
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Sugestie"
        Me.ColumnHeader3.Width = 250
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "exclamation.ico")
        Me.imgList.Images.SetKeyName(1, "error.ico")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstErrors)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(428, 366)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.TabIndex = 28
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDetails)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(428, 142)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalii"
        '
        'txtDetails
        '
        Me.txtDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDetails.Location = New System.Drawing.Point(3, 16)
        Me.txtDetails.Multiline = True
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.ReadOnly = True
        Me.txtDetails.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDetails.Size = New System.Drawing.Size(422, 123)
        Me.txtDetails.TabIndex = 0
        '
        'frmSalvare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 430)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalvare"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Validare Salvare"
        Me.pnlButtons.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    ''' <summary>
    ''' Groups are added in the order Erori, Atentionari, Fisier Valid, so their indices are 0 to 2,
    ''' while imgList holds exclamation.ico at 0 and error.ico at 1; adaugaEroare uses one index for
    ''' both.
    ''' </summary>
    Friend WithEvents lstErrors As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents pgbProgres As System.Windows.Forms.ProgressBar
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Appends a row showing strTip, the error and the suggestion, and always returns True.
    ''' intGrupSiImagine is both the image index and the position in lstErrors.Groups, so 0 gives
    ''' the Erori group with image 0.
    ''' </summary>
    Private Function adaugaEroare(ByVal strTip As String, _
                                    ByVal intGrupSiImagine As Integer, _
                                    ByVal strEroare As String, _
                                    ByVal strSugestie As String) As Boolean
        Dim vLvi As ListViewItem
        lstErrors.Items.Add(strTip, intGrupSiImagine).SubItems.AddRange(New String() {strEroare, _
                strSugestie})
        ' The item just added is the last one, so Count - 1 finds it again to set its tooltip and
        ' group.
        vLvi = lstErrors.Items(lstErrors.Items.Count - 1)
        vLvi.ToolTipText = strTip & ": " & strEroare + vbNewLine + "Sugestie: " + strSugestie
        lstErrors.Items(lstErrors.Items.Count - 1).Group = _
                lstErrors.Groups(intGrupSiImagine)
        Return True
    End Function

#Region " Validari independente de fisierul textual "
    ''' <summary>
    ''' "imobil" reports one LANDID per land with two or fewer points, and "cladire" reports a
    ''' LANDID and "C" plus BUILDNO pair per building, so at least three points are required.
    ''' </summary>
    Private Function validareNrCoordonate(ByVal strEntitate As String) As String()
        Dim arrStr(0) As String
        arrStr(0) = "true"
        Select Case strEntitate
            Case "imobil"
                For Each drTeren As DataRow In _cpfile.Land.Rows
                    If _cpfile.Points.Select("IMMOVABLEID=" & drTeren("LANDID")).Length <= 2 Then
                        ' Grows the array by one slot: length 1 becomes 2, and the new id goes in
                        ' index 1.
                        ReDim Preserve arrStr(arrStr.Length)
                        arrStr(0) = "false"
                        arrStr(arrStr.Length - 1) = drTeren("LANDID")
                    End If
                Next
            Case "cladire"
                If _cpfile.Building.Rows.Count <= 0 Then
                    Return arrStr
                End If
                For Each drCladire As DataRow In _cpfile.Building
                    If _cpfile.Points.Select("BUILDINGID=" & drCladire("BUILDINGID")).Length <= 2 Then
                        ' Grows by two slots for the pair: length 1 becomes 3, filling indices 1
                        ' and 2.
                        ReDim Preserve arrStr(arrStr.Length + 1)
                        arrStr(0) = "false"
                        arrStr(arrStr.Length - 2) = drCladire("LANDID")
                        arrStr(arrStr.Length - 1) = "C" & drCladire("BUILDNO")
                    End If
                Next
        End Select
        Return arrStr
    End Function

    Private Function validareParcelaTerenCoor() As String()
        Dim arrStr(0) As String
        arrStr(0) = "true"

        For Each drTeren As DataRow In _cpfile.Land.Rows
            ' A land passes only when it has points and no parcel rows; a land with no points, or
            ' with any parcel, is reported. Both selects run because And does not short-circuit.
            If Not (_cpfile.Points.Select("IMMOVABLEID=" & drTeren("LANDID")).Length > 0 And _
                _cpfile.Parcel.Select("LANDID=" & drTeren("LANDID")).Length = 0) Then
                ReDim Preserve arrStr(arrStr.Length)
                arrStr(0) = "false"
                arrStr(arrStr.Length - 1) = drTeren("LANDID")
            End If
        Next
        Return arrStr
    End Function
    Private Function validareTerenNouCuTerenVechi() As Boolean
        ' A single land row has no old-to-new comparison to make and passes at once; with zero
        ' rows both sums stay 0 and the method also returns True.
        If _cpfile.Land.Rows.Count = 1 Then
            Return True
        End If
        Dim dblSuprafataOM As Double = 0
        Dim dblSuprafataCF As Double = 0
        ' ISNEW = 0 rows add to the CF (existing) total and every other row to the OM (new) total,
        ' skipping null areas.
        For i As Int16 = 0 To _cpfile.Land.Rows.Count - 1
            If _cpfile.Land(i)("ISNEW") = 0 Then
                If Not IsDBNull(_cpfile.Land(i)("MEASUREDAREA")) Then
                    dblSuprafataCF += _cpfile.Land(i)("MEASUREDAREA")

                End If
            Else
                If Not IsDBNull(_cpfile.Land(i)("MEASUREDAREA")) Then
                    dblSuprafataOM += _cpfile.Land(i)("MEASUREDAREA")
                End If
            End If
        Next
        ' Fails only when some area was summed and the totals differ exactly. Example: old 500
        ' against new 300 + 200 passes, but against new 450 it fails.
        If Not (dblSuprafataCF = 0 And dblSuprafataOM = 0) And dblSuprafataCF <> dblSuprafataOM Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reports each LANDID whose buildings' summed MEASUREDAREA exceeds the land's own area; with
    ''' no buildings it reports nothing.
    ''' </summary>
    Private Function validareSumaCladiriCuTeren() As String()
        Dim arrStr(0) As String
        arrStr(0) = "true"
        If _cpfile.Building.Rows.Count <= 0 Then
            Return arrStr
        End If
        For i As Int16 = 0 To _cpfile.Land.Rows.Count - 1
            Dim dblSum As Double
            ' A VB local declared inside a loop without an initializer keeps its value between
            ' iterations, so without this reset one land's buildings would add into the next
            ' land's sum.
            dblSum = 0
            For Each drow As DataRow In _cpfile.Building.Select("LANDID=" & _cpfile.Land.Rows(i)("LANDID"))
                If Not IsDBNull(drow("MEASUREDAREA")) Then
                    dblSum += drow("MEASUREDAREA")
                End If
            Next
            ' A null land area is never reported. Example: land 200 with buildings 120 + 100 = 220
            ' is reported, while 120 + 80 = 200 is not.
            If Not IsDBNull(_cpfile.Land(i)("MEASUREDAREA")) AndAlso dblSum > _cpfile.Land(i)("MEASUREDAREA") Then
                ReDim Preserve arrStr(arrStr.Length)
                arrStr(0) = "false"
                arrStr(arrStr.Length - 1) = _cpfile.Land(i)("LANDID")

            End If
        Next

        Return arrStr
    End Function
    Private Function validareSumaParceleCuTeren() As String()
        Dim arrStr(0) As String
        arrStr(0) = "true"
        For i As Int16 = 0 To _cpfile.Land.Rows.Count - 1
            ' Only lands with more than two points are checked, matching the point rule in
            ' validareNrCoordonate.
            If _cpfile.Points.Select("IMMOVABLEID=" & _cpfile.Land.Rows(i)("LANDID")).Length > 2 Then
                Dim dblSum As Double
                dblSum = 0
                For Each drow As DataRow In _cpfile.Parcel.Select("LANDID=" & _cpfile.Land.Rows(i)("LANDID"))
                    If Not IsDBNull(drow("MEASUREDAREA")) Then
                        dblSum += drow("MEASUREDAREA")
                    End If
                Next
                ' Parcel areas must equal the land area exactly as Doubles. Land 1000 with parcels
                ' 600 + 400 passes, while 600 + 390 is reported.
                If Not IsDBNull(_cpfile.Land(i)("MEASUREDAREA")) AndAlso Not dblSum = _cpfile.Land(i)("MEASUREDAREA") Then
                    ReDim Preserve arrStr(arrStr.Length)
                    arrStr(0) = "false"
                    arrStr(arrStr.Length - 1) = _cpfile.Land(i)("LANDID")
                End If
            End If
        Next
        Return arrStr
    End Function
#End Region

#Region " Validare textuale "
#Region "Generale"
#End Region
#Region "Unitati administrativ teritoriale"
#End Region
#Region "Persoane"
#End Region
#Region "Imobile: Terenuri si cladiri"
#End Region
#Region "Parcele: Terenuri si cladiri"
#End Region
#Region "Unitati individuale si Spatii"
#End Region
    Public Function esteTextualValid() As Boolean
        Dim strResp() As String
        Dim i As Int16
        Dim booResp As Boolean = True

        strResp = validareCoteIU()
        If strResp(0) = "false" Then
            ' After element 0, the result is read in pairs: index i as the apartment number and i
            ' + 1 as the message. Each pair adds one Erori row and makes the method return False.
            For i = 1 To strResp.Length - 1 Step 2
                adaugaEroare("Eroare", 0, "Unitate individuala avand numar apartament " & _
                        strResp(i) & ". " & strResp(i + 1), _
                    "Corectati cotele unitatii individuale")
                booResp = False
            Next
        End If
        Return booResp
    End Function

    ''' <summary>
    ''' Reports each person whose IDCODE is null. For booFizica the name is FIRSTNAME and LASTNAME,
    ''' otherwise FIRSTNAME alone; both branches apply the same null test.
    ''' </summary>
    Private Function validareTextPersoana(ByVal booFizica As Boolean) As String()
        Dim arrStr(0) As String
        arrStr(0) = "true"
        For Each drPersoana As DataRow In _cpfile.Person
            If booFizica Then
                If IsDBNull(drPersoana("IDCODE")) Then
                    ReDim Preserve arrStr(arrStr.Length)
                    arrStr(0) = "false"
                    arrStr(arrStr.Length - 1) = drPersoana("FIRSTNAME") & " " & _
                            drPersoana("LASTNAME")
                End If
            Else
                If IsDBNull(drPersoana("IDCODE")) Then
                    ReDim Preserve arrStr(arrStr.Length)
                    arrStr(0) = "false"
                    arrStr(arrStr.Length - 1) = drPersoana("FIRSTNAME")
                End If
            End If
        Next

        Return arrStr
    End Function
#End Region

End Class
