' Runs the save-time checks on the cadastral data held in _cpfile and lists what they find in
' lstErrors before the dialog is confirmed. ValidateforSave picks the check codes configured in
' fValidariCp for the selected operation type and calls each ERRnn method by name. It then calls
' esteGraficValid and esteTextualValid. Every ERRnn reads its message, suggestion and severity row
' from fValidariCp.Validari, asks a helper that scans the Land, Building, Address, Points, Person,
' IU or Approval tables, and reports each finding through adaugaEroare. Any entry in group 0
' clears booOk, which the form returns and which sets the OK button to Cancel.
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form

#Region "Variabile"
#End Region

    ''' <summary>
    ''' Adds one entry when the new and existing land counts differ; TipValidare True makes it an
    ''' Avertizare, False an Eroare. The three lookups throw if ERR40 has no row in Validari, and
    ''' ValidateforSave then lists the check as not performed.
    ''' </summary>
    Public Sub ERR40()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR40'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR40'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR40'")(0).Item("Sugestie")

        If VerificareImobile() = False Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts Land rows by their ISNEW flag and returns True only when both counts match. For
    ''' example, two old and two new parcels pass, while one old and two new fail; an empty Land
    ''' table gives 0 = 0 and passes.
    ''' </summary>
    Private Function VerificareImobile() As Boolean
        Dim intInitial As Integer = 0
        Dim intNew As Integer = 0
        Dim imob As DataRow
        For Each imob In _cpfile.Land.Rows
            If imob.Item("ISNEW") Then
                intNew = intNew + 1
            Else
                intInitial = intInitial + 1
            End If
        Next
        If intNew = intInitial Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds one entry per mismatched building, with the message extended by the building label and
    ''' by what ExtractImmNamefromList returns for the building's land id.
    ''' </summary>
    Public Sub ERR41()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR41'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR41'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR41'")(0).Item("Sugestie")

        Dim strError() As String = validareLocalitateConstLocalitateImm()

        If strError(0) = "false" Then
            Dim i As Int16
            If tipValidare = True Then
                ' The helper's array holds the flag at index 0 followed by (land id, building
                ' label) pairs, so stepping by 2 from 1 reads the id at i and the label at i + 1;
                ' for a 5-element array, i takes the values 1 and 3.
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & strError(i + 1) & " din " & ExtractImmNamefromList(Int(strError(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & strError(i + 1) & " din " & ExtractImmNamefromList(Int(strError(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the SIRUTA of each land's address with the SIRUTA of every building on that land;
    ''' lands or buildings with a null ADDRESSID are skipped. Only the first Address row matching
    ''' each id is used.
    ''' </summary>
    Private Function validareLocalitateConstLocalitateImm() As String()
        Dim strResult(0) As String
        strResult(0) = "true"

        For Each imob As DataRow In _cpfile.Land.Rows
            If CType(imob, CPXML.LandRow).IsADDRESSIDNull = True Then Continue For
            For Each cons As DataRow In _cpfile.Building.Select("LANDID=" & imob.Item("LANDID"))
                If CType(cons, CPXML.BuildingRow).IsADDRESSIDNull = True Then Continue For
                If Not (_cpfile.Address.Select("ADDRESSID=" & imob.Item("ADDRESSID")))(0).Item("SIRUTA") = (_cpfile.Address.Select("ADDRESSID=" & cons.Item("ADDRESSID")))(0).Item("SIRUTA") Then
                    ' Grows the array by two slots per mismatch, storing the land id first and "C"
                    ' plus the building number last, e.g. {"false", "12", "C1"} for building 1 on
                    ' land 12.
                    ReDim Preserve strResult(strResult.Length + 1)
                    strResult(0) = "false"
                    strResult(strResult.Length - 1) = "C" & cons.Item("BUILDNO")
                    strResult(strResult.Length - 2) = cons.Item("LANDID")
                End If
            Next
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Reports the same way as ERR41, but fed by the point-count check below.
    ''' </summary>
    Public Sub ERR42()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR42'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR42'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR42'")(0).Item("Sugestie")

        Dim strError() As String = validareEntitateCuCoordonate()

        If strError(0) = "false" Then
            Dim i As Int16
            If tipValidare = True Then
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & strError(i + 1) & " din " & ExtractImmNamefromList(Int(strError(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & strError(i + 1) & " din " & ExtractImmNamefromList(Int(strError(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' A land with at least 3 rows in Points counts as drawn, and each of its buildings with no
    ''' points at all is flagged. When the land has fewer than 3 points, a building is flagged
    ''' instead if it has 3 or more. A land with 4 points and a pointless building, or a land with 2
    ''' points and a building with 5, both yield a (land id, "C" + number) pair.
    ''' </summary>
    Private Function validareEntitateCuCoordonate() As String()
        Dim strResult(0) As String
        strResult(0) = "true"
        Dim booStatus As Boolean
        For Each imob As CPXML.LandRow In _cpfile.Land.Rows
            booStatus = False
            If _cpfile.Points.Select("IMMOVABLEID=" & imob.LANDID).Length >= 3 Then
                booStatus = True
            End If
            For Each cons As CPXML.BuildingRow In _cpfile.Building.Select("LANDID=" & imob.LANDID)
                If booStatus = True Then
                    If _cpfile.Points.Select("BUILDINGID=" & cons.BUILDINGID).Length = 0 Then
                        ReDim Preserve strResult(strResult.Length + 1)
                        strResult(0) = "false"
                        strResult(strResult.Length - 1) = "C" & cons.Item("BUILDNO")
                        strResult(strResult.Length - 2) = cons.Item("LANDID")
                    End If
                Else

                    If _cpfile.Points.Select("BUILDINGID=" & cons.BUILDINGID).Length >= 3 Then
                        ReDim Preserve strResult(strResult.Length + 1)
                        strResult(0) = "false"
                        strResult(strResult.Length - 1) = "C" & cons.Item("BUILDNO")
                        strResult(strResult.Length - 2) = cons.Item("LANDID")
                    End If
                End If
            Next
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Lists each flagged person by name only; the person id stored at the odd indexes does not
    ''' reach the message.
    ''' </summary>
    Public Sub ERR43()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR43'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR43'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR43'")(0).Item("Sugestie")

        Dim strError() As String = validarePersoaneCNPCUI()

        If strError(0) = "false" Then
            Dim i As Int16
            If tipValidare = True Then
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & strError(i + 1) & ")", sugestie)
                Next
            Else
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & strError(i + 1) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    Public Function validarePersoaneCNPCUI() As String()
        Dim strResult(0) As String
        strResult(0) = "true"
        For Each pers As CPXML.PersonRow In _cpfile.Person.Rows
            ' By De Morgan this holds only when IDCODE is empty and the citizenship country is
            ' "RO"; a foreign person with an empty code passes.
            If Not (pers.IDCODE.Length <> 0 OrElse pers.CITIZENSHIPCOUNTRY <> "RO") Then
                ReDim Preserve strResult(strResult.Length + 1)
                strResult(0) = "false"
                strResult(strResult.Length - 1) = pers.FIRSTNAME & " " & pers.LASTNAME
                strResult(strResult.Length - 2) = pers.PERSONID
            End If
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Reports at most one entry, because the helper returns either one slot or three, so the loop
    ''' body runs once (i = 1) when the flag is "false".
    ''' </summary>
    Public Sub ERR44()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR44'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR44'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR44'")(0).Item("Sugestie")

        Dim strError() As String = RectificareHotar()

        If strError(0) = "false" Then
            Dim i As Int16
            If tipValidare = True Then
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj, sugestie)
                Next
            Else
                For i = 1 To strError.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj, sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sorts lands that have an address into new and existing, splits each group by the INTRAVILAN
    ''' flag of its address, and fails when either the intravilan or the extravilan counts differ.
    ''' For example, 1 old intravilan land split into 2 new intravilan lands fails, while 1 old plus
    ''' 1 new intravilan land passes.
    ''' </summary>
    Public Function RectificareHotar() As String()
        Dim strResult(0) As String
        strResult(0) = "true"
        Dim intImobileNoiIntr As Integer
        Dim intImobileNoiExtr As Integer
        Dim intImobileVechiIntr As Integer
        Dim intImobileVechiExtr As Integer
        For Each imob As CPXML.LandRow In _cpfile.Land.Rows
            If Not imob.IsADDRESSIDNull Then
                If imob.ISNEW = True Then
                    ' The address id must exist in Address; otherwise FindByADDRESSID yields
                    ' Nothing, the INTRAVILAN read throws, and ValidateforSave reports the check
                    ' as not performed.
                    If _cpfile.Address.FindByADDRESSID(imob.ADDRESSID).INTRAVILAN = True Then
                        intImobileNoiIntr = intImobileNoiIntr + 1
                    Else
                        intImobileNoiExtr = intImobileNoiExtr + 1
                    End If
                Else
                    If _cpfile.Address.FindByADDRESSID(imob.ADDRESSID).INTRAVILAN = True Then
                        intImobileVechiIntr = intImobileVechiIntr + 1
                    Else
                        intImobileVechiExtr = intImobileVechiExtr + 1
                    End If
                End If
            End If
        Next
        If intImobileVechiIntr <> intImobileNoiIntr Or intImobileVechiExtr <> intImobileNoiExtr Then
            ' Grows the array to three slots only to signal failure; nothing is stored in them.
            ReDim Preserve strResult(strResult.Length + 1)
            strResult(0) = "false"
        End If
        Return strResult

    End Function

    ''' <summary>
    ''' Adds one entry per listed building and appends its BUILDNO to the suggestion text; the loop
    ''' steps by 1 because this helper stores single values, not pairs.
    ''' </summary>
    Public Sub ERR45()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR45'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR45'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR45'")(0).Item("Sugestie")

        Dim strError() As String = CheckNoIUinBuildings()

        If strError(0) = "false" Then
            Dim i As Int16
            If tipValidare = True Then
                For i = 1 To strError.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj, sugestie & strError(i))
                Next
            Else
                For i = 1 To strError.Length - 1
                    adaugaEroare("Eroare", 0, mesaj, sugestie & strError(i))
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks Building rows in table order. The first building that has IU rows only sets booHasIU
    ''' and is not listed, while every later building with IU rows is appended. With buildings A, B
    ''' and C each having IU rows, the result is {"false", B, C}.
    ''' </summary>
    Private Function CheckNoIUinBuildings() As String()
        Dim strResult(0) As String
        Dim booHasIU As Boolean = False
        strResult(0) = "true"
        For Each build As CPXML.BuildingRow In _cpfile.Building.Rows
            If Not booHasIU Then
                If _cpfile.IU.Select("BUILDINGID = " & build.BUILDINGID).Length > 0 Then
                    booHasIU = True
                End If
            Else
                If booHasIU And _cpfile.IU.Select("BUILDINGID = " & build.BUILDINGID).Length > 0 Then
                    ' A ReDim to the current Length grows the array by exactly one slot, which the
                    ' next line fills.
                    ReDim Preserve strResult(strResult.Length)
                    strResult(0) = "false"
                    strResult(strResult.Length - 1) = build.BUILDNO
                End If
            End If
        Next

        Return strResult
    End Function

    ''' <summary>
    ''' Flags the file whenever the IU table holds more than one row, whichever buildings they
    ''' belong to.
    ''' </summary>
    Public Sub ERR46()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR46'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR46'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR46'")(0).Item("Sugestie")

        If _cpfile.IU.Rows.Count > 1 Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub

    Public Sub ERR47()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR47'")(0).Item("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR47'")(0).Item("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR47'")(0).Item("Sugestie")

        ' Fails when there is no approval at all, or when the first Land row has no approval with
        ' its LANDID. Later land rows are not checked, and an empty Land table with some approval
        ' passes.
        If _cpfile.Approval.Rows.Count = 0 OrElse _
          (_cpfile.Land.Rows.Count > 0 AndAlso _cpfile.Approval.Select("LANDID=" & _cpfile.Land(0).LANDID).Length = 0) Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the ssValidare splash and disables cmdOk while the checks run, then re-enables the
    ''' button and returns booOk. If citesteValidari returns False, the splash and this form are
    ''' closed and booOk is returned unchanged.
    ''' </summary>
    Public Function ValidateforSave() As Boolean

        Dim ssVal As New ssValidare
        ssVal.Show()
        cmdOk.Enabled = False
        If citesteValidari() = True Then

            ' Checks are first matched by CodFlux equal to the selected operation code. If none
            ' match, the code is translated through the nomenclator Dictionary to its
            ' DICTIONARYITEMID and matched by IdFlux. If that also finds nothing, an ATENTIE note
            ' is shown and no check runs.
            If fValidariCp.ValidariFluxuri.Select("CodFlux='" & frmMain.cmbOperationType.SelectedValue & "'").Length > 0 Then

                For Each Validare As DataRow In fValidariCp.ValidariFluxuri.Select("CodFlux='" & frmMain.cmbOperationType.SelectedValue & "'")
                    Try
                        ' Each check runs by name through CallByName, so every ERRnn method must
                        ' stay Public, take no parameters and match its CodValidare exactly. A
                        ' missing method only produces the old-file message, any other failure
                        ' is listed as an error, and the loop goes on with the next check.
                        CallByName(Me, CStr(fValidariCp.Validari.Select("IdValidare=" & Validare.Item("IdValidare"))(0).Item("CodValidare")), CallType.Method)
                        ' DoEvents lets the splash and the list repaint between checks, since the
                        ' loop runs on the UI thread.
                        GC.Collect()
                        My.Application.DoEvents()
                    Catch ex As MissingMemberException
                        MsgBox("Folositi un fisier de validari vechi! Va rugam sa-l actualizati, altfel riscati ca acest CP sa contina erori.", vbInformation, "Validari")
                    Catch ex As Exception
                        adaugaEroare("Eroare", 0, "Validarea nu a putut fi efectuata: " & ex.Message, "")
                    End Try
                Next

                esteGraficValid()
                esteTextualValid()

                ' Any item in group 0 forces booOk to False, which makes cmdOk close the form with
                ' Cancel.
                If lstErrors.Groups(0).Items.Count > 0 Then booOk = False

                If booOk = False Then
                    cmdOk.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                ' The OK line is added to group 2 only when groups 0 and 1 are both empty.
                If lstErrors.Groups(0).Items.Count = 0 And lstErrors.Groups(1).Items.Count = 0 Then
                    lstErrors.Items.Add("OK", 2)
                    lstErrors.Items(lstErrors.Items.Count - 1).Group = lstErrors.Groups(2)
                End If
            ElseIf fValidariCp.ValidariFluxuri.Select("IdFlux=" & _nomenclator.Tables("Dictionary").Select("DICTIONARYITEMCODE='" & frmMain.cmbOperationType.SelectedValue & "'")(0).Item("DICTIONARYITEMID")).Length > 0 Then
                ' Repeats the loop and the summary steps of the CodFlux branch, so a change to
                ' either branch must be made to both.
                For Each Validare As DataRow In fValidariCp.ValidariFluxuri.Select("IdFlux=" & _nomenclator.Tables("Dictionary").Select("DICTIONARYITEMCODE='" & frmMain.cmbOperationType.SelectedValue & "'")(0).Item("DICTIONARYITEMID"))
                    Try
                        CallByName(Me, CStr(fValidariCp.Validari.Select("IdValidare=" & Validare.Item("IdValidare"))(0).Item("CodValidare")), CallType.Method)
                        GC.Collect()
                        My.Application.DoEvents()
                    Catch ex As MissingMemberException
                        MsgBox("Folositi un fisier de validari vechi! Va rugam sa-l actualizati, altfel riscati ca acest CP sa contina erori.", vbInformation, "Validari")
                    Catch ex As Exception
                        adaugaEroare("Eroare", 0, "Validarea nu a putut fi efectuata: " & ex.Message, "")
                    End Try
                Next

                esteGraficValid()
                esteTextualValid()

                If lstErrors.Groups(0).Items.Count > 0 Then booOk = False

                If booOk = False Then
                    cmdOk.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                If lstErrors.Groups(0).Items.Count = 0 And lstErrors.Groups(1).Items.Count = 0 Then
                    lstErrors.Items.Add("OK", 2)
                    lstErrors.Items(lstErrors.Items.Count - 1).Group = lstErrors.Groups(2)
                End If
            Else
                ' Image index 2 and group 2 place this note beside the OK line rather than in
                ' group 0, so it does not clear booOk.
                Dim newItem As New ListViewItem("ATENTIE", 2)
                newItem.SubItems.Add("Operatiunea cadastrala nu are validari definite.")
                lstErrors.Items.Add(newItem)
                lstErrors.Items(lstErrors.Items.Count - 1).Group = lstErrors.Groups(2)
            End If
        Else
            ssVal.Close()
            Me.Close()
        End If

        cmdOk.Enabled = True
        ssVal.Close()
        Return booOk
    End Function

#Region "Events"

    ''' <summary>
    ''' Validation runs automatically on load only while booOk is True, so when it is already False
    ''' the form opens without running any check.
    ''' </summary>
    Private Sub frmSalvare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If booOk = True Then ValidateforSave()
    End Sub

    Private Sub lstErrors_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lstErrors.ItemSelectionChanged
        ' Clears the details box when the event carries no item; otherwise it shows that item's
        ' ToolTipText.
        If e.Item Is Nothing Then 'cand e un elment - se intampla ca acest lucru sa se intample
            txtDetails.Text = ""
        Else
            txtDetails.Text = e.Item.ToolTipText
        End If
    End Sub

    ''' <summary>
    ''' Left empty because the outcome travels through cmdOk.DialogResult, which ValidateforSave
    ''' sets to Cancel when errors were found.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    End Sub

#End Region

End Class
