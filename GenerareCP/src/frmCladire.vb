''' <summary>
''' Edits one building row belonging to the main form's current land parcel. Load fills the
''' destination list from a filtered copy of the dictionary table and adjusts labels by the main
''' form's operation type. It then either creates a new BuildingRow, giving it a copy of the
''' parcel's address, or fills the controls from the row already in currentBuilding. Paired
''' KeyDown/KeyPress handlers on the numeric boxes share one flag to drop unwanted keys. OK runs
''' SaveBuilding, which checks every field, turns each failing control pink with a message, writes
''' the row's columns only when all checks pass, and then closes the form with DialogResult.OK.
''' </summary>
Public Class frmCladire
    ''' <summary>
    ''' Set by a KeyDown handler and consumed by the next KeyPress on the same box, which then
    ''' swallows the character. Each KeyDown clears it first, so a rejected key that raises no
    ''' KeyPress (an arrow key) does not swallow the next one.
    ''' </summary>
    Private booInputIncorect As Boolean = False
    ''' <summary>
    ''' The row being edited. If it is Nothing when the form loads, Load creates a new row from the
    ''' Building table. SaveBuilding writes into this row but does not add it to any table.
    ''' </summary>
    Public currentBuilding As CPXML.BuildingRow
    ''' <summary>
    ''' ADDRESSID used for this building, where 0 means no address yet. Load or the address dialog
    ''' sets it, and SaveBuilding copies it into the row only when it is nonzero.
    ''' </summary>
    Dim intAdresaCladire As Integer = 0

    ''' <summary>
    ''' Se salveaza informatia despre cladire
    ''' </summary>
    ''' <returns>Corect/incorect</returns>
    Private Function SaveBuilding() As Boolean

        ' Every check runs even after an earlier one has failed, so the user gets one message per
        ' bad field and every bad control turns pink. The flag is tested only once all the checks
        ' have run.
        Dim booResult As Boolean = True
        Try

            ' Resets the highlight left by a previous failed save, so that only the current errors
            ' stay pink.
            txtUIInscrise.BackColor = Color.White

            ' ''daca apartamentul e inscris in CF, atunci numarul de unitati individuale din cf trebuie introdus
            If txtUIInscrise.Enabled And Trim(txtUIInscrise.Text) = "" Then

                txtUIInscrise.BackColor = Color.Pink
                MsgBox("Nu a fost completat numarul unitatilor individuale inscrise in cartea funciara", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            End If

            '-check buildno
            txtBuildNo.BackColor = SystemColors.Window

            ' The trimmed text feeds every later building-number check, and its digits become
            ' BUILDNO.
            Dim strBuildNo As String = Trim(txtBuildNo.Text)

            If strBuildNo.Length = 0 Then
                txtBuildNo.BackColor = Color.Pink
                MsgBox("Nu a fost completat numarul constructiei." & vbCrLf & "Completati numarul constructiei (ex: C1, C2 etc).", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            End If

            If strBuildNo <> "" Then
                ' The first character must be C or c. Anything else is rejected here even if the
                ' digits after it are valid.
                If UCase((strBuildNo(0))) <> "C" Then
                    txtBuildNo.BackColor = Color.Pink
                    MsgBox("Formatul numarului constructiei este incorect." & vbCrLf & "Completati numarul constructiei (ex: C1, C2 etc).", MsgBoxStyle.Critical, "Validare Constructii")
                    booResult = False
                End If

                ' A zero number is refused when typed as "C0" or "c0".
                If strBuildNo = "C0" Or strBuildNo = "c0" Then
                    txtBuildNo.BackColor = Color.Pink
                    MsgBox("Formatul numarului constructiei este incorect." & vbCrLf & "Completati numarul constructiei (ex: C1, C2 etc), trebuie sa fie diferit de C0/c0.", MsgBoxStyle.Critical, "Validare Constructii")
                    booResult = False
                End If
            End If

            ' Removing every C must leave a whole number of at least 1. For "C12" the remainder is
            ' "12", which is numeric, CInt gives 12, and CDbl minus CInt is 0, so it passes.
            If Not IsNumeric(Replace(UCase(strBuildNo), "C", "")) OrElse CInt(Replace(UCase(strBuildNo), "C", "")) < 1 OrElse CDbl(Replace(UCase(strBuildNo), "C", "")) - CInt(Replace(UCase(strBuildNo), "C", "")) <> 0 Then
                txtBuildNo.BackColor = Color.Pink
                MsgBox("Formatul numarului constructiei este incorect." & vbCrLf & "Completati numarul constructiei (ex: C1, C2 etc).", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            End If

            ' ''verificam daca nu avem o cladire cu acelasi id din aceasta parcela
            Dim currentbuildrows As DataRow() = _cpfile.Building.Select("LANDID=" & frmMain.currentlandid)
            Dim intCntRow As Integer = 0
            Dim curRow As DataRow

            While intCntRow < currentbuildrows.Length

                curRow = currentbuildrows(intCntRow)

                ' Stored BUILDNO holds only the digits, so the typed number is stripped of C
                ' before comparing. The row being edited is skipped by its BUILDINGID, which means
                ' saving a building again under its own number is not counted as a duplicate.
                If UCase(CType(curRow, CPXML.BuildingRow).BUILDNO) = Replace(UCase(strBuildNo), "C", "") And CType(curRow, CPXML.BuildingRow).BUILDINGID <> currentBuilding.BUILDINGID Then
                    txtBuildNo.BackColor = Color.Pink
                    MsgBox("Numarul constructiei exista in lista curenta de constructii." & vbCrLf & "Completati numarul constructiei (ex: C1, C2 etc).", MsgBoxStyle.Critical, "Validare Constructii")
                    booResult = False
                    ' One duplicate is enough to fail, so the message is shown only once.
                    Exit While
                End If

                intCntRow += 1
            End While


            'nu se verfica daca nr de ui este zecimal, deoarece textul introdus nu poate fi decimal

            txtIUNo.BackColor = SystemColors.Window
            ' The number of individual units is required only for these three operation types.
            ' Load bolds lblIUNo for the same three, which marks the field as required on screen.
            If frmMain.cmbOperationType.SelectedValue = "FIRST_REGISTRATION_UI" Or frmMain.cmbOperationType.SelectedValue = "DISMEMBER_AMALGAMATION_UI" Or frmMain.cmbOperationType.SelectedValue = "UPDATE_DATA_UI" Then
                If txtIUNo.Text = "" Then
                    txtIUNo.BackColor = Color.Pink
                    MsgBox("Nu ati completat numarul de unitati individuale", MsgBoxStyle.Critical, "Validare Constructii")
                    booResult = False
                End If
            End If

            '-check measuredarea
            If Not IsNumeric(Replace(txtMeasuredArea.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) Then

                ' Before IsNumeric runs, the culture's group separator is replaced by its decimal
                ' separator, so the text is tested in that adjusted form.
                txtMeasuredArea.BackColor = Color.Pink
                MsgBox("Suprafata masurata nu este o valoare numerica.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            Else
                ' A measured area equal to 0 is rejected even though it is numeric.
                If CDbl(txtMeasuredArea.Text) = 0 Then
                    txtMeasuredArea.BackColor = Color.Pink
                    MsgBox("Suprafata masurata nu trebuie sa aiba valoarea 0.", MsgBoxStyle.Critical, "Validare Constructii")
                    booResult = False
                Else
                    txtMeasuredArea.BackColor = SystemColors.Window
                End If
            End If

            '-check totalarea
            If Not IsNumeric(Replace(txtTotalArea.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) And txtTotalArea.Text <> "" Then
                ' Total area is optional. An empty box skips this check and the highlight is
                ' cleared.
                txtTotalArea.BackColor = Color.Pink
                MsgBox("Suprafata totala nu este o valoare numerica.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            Else
                txtTotalArea.BackColor = SystemColors.Window
            End If

            ' ''suprafata construita desfasurata nu poate fi mai mica decat suprafata masurata
            If Trim(txtTotalArea.Text).Length > 0 Then
                ' The developed total area must not be below the measured ground area. Both values
                ' are converted to Int64 before comparing, so total 80 with measured 100 is
                ' rejected, and total 100 with measured 100 passes.
                If Convert.ToInt64(txtTotalArea.Text) < Convert.ToInt64(txtMeasuredArea.Text) Then
                    txtTotalArea.BackColor = Color.Pink
                    MsgBox("Suprafata desfasurata introdusa este mai mica decat cea masurata la sol", MsgBoxStyle.Critical, "Eroare")
                    booResult = False
                Else
                    txtTotalArea.BackColor = Color.White
                End If

            End If


            '-check destcode
            If cmbDestCode.Text = "" Then
                ' The destination is required. The test is on the displayed text, which stays
                ' empty while SelectedIndex is -1 as set in Load.
                cmbDestCode.BackColor = Color.Pink
                MsgBox("Nu ati selectat grupa destinatiei constructiei.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            Else
                cmbDestCode.BackColor = SystemColors.Window
            End If

            '-check levelsno
            If Not IsNumeric(txtLevelsNo.Text) And txtLevelsNo.Text <> "" Then
                ' The number of levels is optional, but when it is present it must be numeric.
                txtLevelsNo.BackColor = Color.Pink
                MsgBox("Numarul nivelelor constructiei nu este o valoare numerica.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            Else
                txtLevelsNo.BackColor = SystemColors.Window
            End If

            '-check iuno
            If Not IsNumeric(txtIUNo.Text) And txtIUNo.Text <> "" Then
                ' There is no else branch here; the highlight was already reset before the
                ' required-field check above.
                txtIUNo.BackColor = Color.Pink
                MsgBox("Numarul unitatilor individuale ale constructiei nu este o valoare numerica.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            End If

            '-check taxvalue
            If txtTaxValue.Text <> "" AndAlso Not IsNumeric(Replace(txtTaxValue.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) Then
                ' Tax value is optional and is tested the same separator-adjusted way as the area
                ' fields.
                txtTaxValue.BackColor = Color.Pink
                MsgBox("Valoarea de impozitare nu este o valoare numerica.", MsgBoxStyle.Critical, "Validare Constructii")
                booResult = False
            Else
                txtTaxValue.BackColor = SystemColors.Window
            End If

            ' Notes are required. This check shows a message but does not highlight any control.
            If Trim(txtNotes.Text) = "" Then
                MsgBox("Nu ati introdus mentiuni/detalii privind constructia.", MsgBoxStyle.Critical, "Eroare")
                booResult = False
            End If

            ' Stops before the cross-field check and before anything is written to the row. This
            ' way a failed save never leaves the row partly updated.
            If Not booResult Then
                Return False
            End If


            txtUIInscrise.BackColor = Color.White
            ' txtUIInscrise is enabled only for the RECREATE_UI operation, as Load sets it. In
            ' that flow, the units registered in the land book must differ from the total. The
            ' comparison is on trimmed text, so "5" against "5" fails while "5" against "05"
            ' passes.
            If txtUIInscrise.Enabled And Trim(txtIUNo.Text) = Trim(txtUIInscrise.Text) Then
                txtIUNo.BackColor = Color.Pink
                txtUIInscrise.BackColor = Color.Pink
                MsgBox("Pentru fluxul de reapartamentare numarul de unitati individuale inscrise nu poate fi egal cu numarul total de unitati individuale pentru constructie", MsgBoxStyle.Critical, "Validare Constructii")
                ' This returns at once, unlike the checks above, because it can only be judged
                ' after both boxes have passed their own checks.
                Return False

            End If


            ' Reached only when every check has passed. Each column is assigned from its control
            ' in turn.
            With currentBuilding
                .TOPONO = Trim(txtTopoNo.Text)
                .LANDID = frmMain.currentlandid
                ' Stores only the digits: "c7" becomes "7". PopulateControls adds the "C" back
                ' when the form shows the row again.
                .BUILDNO = Replace(UCase(strBuildNo), "C", "")
                .ISLEGAL = chkAreActe.CheckState
                .MEASUREDAREA = Trim(txtMeasuredArea.Text)
                ' For optional fields, an empty box sets the column to null explicitly. Clearing a
                ' box therefore clears the value that was saved before.
                If txtSupActe.Text <> "" Then
                    .LEGALAREA = Replace(txtSupActe.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                Else
                    .SetLEGALAREANull()
                End If
                If txtTotalArea.Text <> "" Then
                    .TOTALAREA = Trim(txtTotalArea.Text)
                Else
                    .SetTOTALAREANull()
                End If
                .BUILDINGDESTINATION = cmbDestCode.SelectedValue
                If txtLevelsNo.Text <> "" Then
                    .LEVELSNO = txtLevelsNo.Text
                Else
                    .SetLEVELSNONull()
                End If
                If Trim(txtIUNo.Text) <> "" Then
                    .IUNO = Trim(txtIUNo.Text)
                Else
                    .SetIUNONull()
                End If
                If txtTaxValue.Text <> "" Then
                    ' Tax value is stored rounded to two decimals, so 12.3456 is saved as 12.35.
                    .TAXVALUE = Math.Round(CDbl(Replace(txtTaxValue.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)), 2)
                Else
                    .SetTAXVALUENull()
                End If
                ' When no address was chosen, ADDRESSID is left untouched rather than set to null.
                If intAdresaCladire <> 0 Then
                    .ADDRESSID = intAdresaCladire
                End If

                .NOTES = Trim(txtNotes.Text)
                ' The registered-units count is written only in the flow where the box is enabled.
                ' In other flows the column keeps whatever it already held.
                If txtUIInscrise.Enabled Then
                    .IUWITHLANDBOOK = Trim(txtUIInscrise.Text)
                End If
            End With
            Return True
        Catch ex As Exception
            ' Any exception shows its message and falls through to the end without a Return. The
            ' function then returns the default False, so cmdOk_Click leaves the form open.
            MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Clears the flag first and then decides whether the next KeyPress must be dropped. A zero
    ''' typed into an empty box is dropped, so the count cannot start with 0.
    ''' </summary>
    Private Sub txtUIInscrise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUIInscrise.KeyDown
        booInputIncorect = False
        If (e.KeyCode = Keys.D0 Or e.KeyCode = Keys.NumPad0) And txtUIInscrise.Text.Length = 0 Then

            booInputIncorect = True
        ElseIf Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the character flagged by the preceding KeyDown and clears the flag, so the following
    ''' key starts fresh.
    ''' </summary>
    Private Sub txtUIInscrise_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUIInscrise.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the box when its whole value is zero. This catches a pasted "00", since
    ''' Convert.ToInt32 gives 0, which the KeyDown rule alone would let through.
    ''' </summary>
    Private Sub txtUIInscrise_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUIInscrise.KeyUp
        If Trim(txtUIInscrise.Text) <> "" Then
            If Convert.ToInt32(txtUIInscrise.Text) = 0 Then
                txtUIInscrise.Text = ""
            End If
        End If
    End Sub

    Private Sub txtUIInscrise_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtUIInscrise.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
        Else

        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit filter as txtUIInscrise but without the leading-zero rule. No separator
    ''' keys are allowed, so only whole numbers can be typed here.
    ''' </summary>
    Private Sub txtMeasuredArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMeasuredArea.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtMeasuredArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMeasuredArea.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Total area accepts the same whole-number keys as measured area.
    ''' </summary>
    Private Sub txtTotalArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTotalArea.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtTotalArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalArea.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' The number of levels takes digits only.
    ''' </summary>
    Private Sub txtLevelsNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevelsNo.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtLevelsNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLevelsNo.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' The number of individual units takes digits only. A leading zero is allowed here, unlike in
    ''' txtUIInscrise.
    ''' </summary>
    Private Sub txtIUNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIUNo.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtIUNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIUNo.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' This is the only box that also accepts the numpad decimal key and the period and comma keys,
    ''' so a tax value with decimals can be typed.
    ''' </summary>
    Private Sub txtTaxValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxValue.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Decimal Or e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Oemcomma) Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtTaxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTaxValue.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' The legal area takes digits only, even though SaveBuilding still swaps separators before
    ''' storing it.
    ''' </summary>
    Private Sub txtSupActe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupActe.KeyDown
        booInputIncorect = False
        If Not ((e.KeyCode >= Keys.PrintScreen And Not e.Shift And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And Not e.Shift And e.KeyCode <= Keys.NumPad9) Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            booInputIncorect = True

        End If
    End Sub

    ''' <summary>
    ''' Drops the key flagged by the KeyDown above and resets the flag.
    ''' </summary>
    Private Sub txtSupActe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupActe.KeyPress
        If booInputIncorect Then

            e.Handled = True
            booInputIncorect = False
        End If
    End Sub


    ''' <summary>
    ''' Se populeaza controalele formularului cladire
    ''' </summary>
    Private Sub PopulateControls()
        ' Any exception while filling the controls shows its message. The fields filled before the
        ' failure keep their values.
        Try

            With currentBuilding
                ' BUILDNO is stored without the prefix, so "C" is added back to match the format
                ' SaveBuilding requires.
                txtBuildNo.Text = "C" & .BUILDNO

                If Not .IsTOPONONull Then
                    txtTopoNo.Text = .TOPONO
                End If
                ' Only unchecks the box. When ISLEGAL is true, the checkbox keeps the state it was
                ' given at design time.
                If Not .ISLEGAL Then
                    chkAreActe.CheckState = CheckState.Unchecked
                End If
                If Not .IsMEASUREDAREANull Then
                    txtMeasuredArea.Text = .MEASUREDAREA.ToString()
                End If
                If Not .IsLEGALAREANull Then
                    txtSupActe.Text = .LEGALAREA
                End If
                If Not .IsTOTALAREANull Then
                    txtTotalArea.Text = .TOTALAREA.ToString()
                End If
                If Not .IsBUILDINGDESTINATIONNull Then
                    ' Selecting by value relies on Load having already bound cmbDestCode to the
                    ' dictionary table with DICTIONARYITEMCODE as ValueMember.
                    cmbDestCode.SelectedValue = .BUILDINGDESTINATION
                End If

                If Not .IsLEVELSNONull Then
                    txtLevelsNo.Text = .LEVELSNO.ToString()
                End If

                If Not .IsIUNONull Then
                    ' A stored count of 0 leaves the box empty rather than showing "0".
                    If .IUNO <> 0 Then
                        txtIUNo.Text = .IUNO.ToString()
                    End If
                End If

                If Not .IsTAXVALUENull Then
                    txtTaxValue.Text = .TAXVALUE.ToString()
                End If

                If Not .IsNOTESNull Then
                    txtNotes.Text = .NOTES
                End If

                ' A zero count leaves the box empty, matching the KeyUp handler that clears a
                ' typed zero.
                If .IUWITHLANDBOOK <> 0 Then
                    txtUIInscrise.Text = .IUWITHLANDBOOK
                End If

            End With
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
            Err.Clear()
        End Try
    End Sub

    Private Sub frmCladire_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' Se populeaza formularul, in cazul in care se editeaza o cladire deja existenta
    ''' </summary>
    Private Sub frmCladire_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Works on a copy, so the filter, the sort and the added column do not change the shared
        ' dictionary table.
        Dim tblTemp As DataTable = _nomenclator.Tables("Dictionary").Copy
        ' Keeps only the dictionary entries coded BUILDDEST, which are the building destination
        ' groups.
        tblTemp.DefaultView.RowFilter = "DICTIONARYCODE= 'BUILDDEST'"
        Dim col As New DataColumn()


        With col
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "Display"
            ' A computed column joins code and name as "code - name" for display, while the code
            ' alone remains the value saved to BUILDINGDESTINATION.
            .Expression = "DICTIONARYITEMCODE + ' - ' + DICTIONARYITEMNAME"
        End With

        tblTemp.Columns.Add(col)

        Me.cmbDestCode.ValueMember = "DICTIONARYITEMCODE"
        Me.cmbDestCode.DisplayMember = "Display"

        ' Sorts the list by the displayed text, so it is ordered by code first.
        tblTemp.DefaultView.Sort = col.ColumnName

        ' Binding a DataTable binds its DefaultView, so the filter and sort set above apply to the
        ' list.
        Me.cmbDestCode.DataSource = tblTemp
        ' Starts with nothing selected. A new building must then have a destination chosen, and
        ' PopulateControls sets it for an existing one.
        Me.cmbDestCode.SelectedIndex = -1

        ' The land-book units box is enabled only for RECREATE_UI, and its label is bolded to show
        ' the field is required in that flow.
        If frmMain.cmbOperationType.SelectedValue = "RECREATE_UI" Then
            Me.txtUIInscrise.Enabled = True
            Me.Label2.Font = New Font(Label2.Font, FontStyle.Bold)
        Else
            Me.Label2.Font = New Font(Label2.Font, FontStyle.Regular)

        End If


        If frmMain.cmbOperationType.SelectedValue = "FIRST_REGISTRATION_UI" Or frmMain.cmbOperationType.SelectedValue = "DISMEMBER_AMALGAMATION_UI" Or frmMain.cmbOperationType.SelectedValue = "UPDATE_DATA_UI" Then
            Me.lblIUNo.Font = New Font(lblIUNo.Font, FontStyle.Bold)
        Else
            Me.lblIUNo.Font = New Font(lblIUNo.Font, FontStyle.Regular)

        End If


        ' Nothing in currentBuilding means a new building. An existing row instead has its
        ' controls filled and its address read.
        If currentBuilding Is Nothing Then  'BUILDING DOES NOT EXISTS
            currentBuilding = _cpfile.Building.NewBuildingRow
            ' Copies an address only when the parcel has one. Otherwise the building starts with
            ' no address and intAdresaCladire stays 0.
            If Not IsDBNull(_cpfile.Land.Select("LANDID=" & frmMain.currentlandid)(0).Item("ADDRESSID")) Then
                Dim tmpRw As DataRow = _cpfile.Address.NewAddressRow
                ' Keeps the key the new address row received before the copy overwrites every
                ' column with the parcel's values. The key is then put back, so the building gets
                ' its own address row that can be edited without changing the parcel's address.
                intAdresaCladire = tmpRw("ADDRESSID")

                tmpRw.ItemArray = _cpfile.Address.Select("ADDRESSID=" & _cpfile.Land.Select("LANDID=" & frmMain.currentlandid)(0).Item("ADDRESSID"))(0).ItemArray
                tmpRw("ADDRESSID") = intAdresaCladire
                _cpfile.Address.AddAddressRow(tmpRw)
                currentBuilding.ADDRESSID = intAdresaCladire
                Me.txtAddress.Text = frmMain.ShowAddress(_cpfile.Address.Select("ADDRESSID=" & intAdresaCladire)(0))
            End If
        Else
            ' The controls are filled before the address is read, so a failure in the address
            ' lookup below does not block them.
            PopulateControls()

            ' A failed lookup is swallowed. A StrongTypingException, raised when a null column is
            ' read through the typed row, leaves the building with no address.
            Try
                If Not currentBuilding.IsADDRESSIDNull Then
                    txtAddress.Text = frmMain.ShowAddress(_cpfile.Address.Select("ADDRESSID=" & currentBuilding.ADDRESSID)(0))
                End If

                If Not currentBuilding.IsADDRESSIDNull Then
                    intAdresaCladire = currentBuilding.ADDRESSID
                End If
            Catch ex As Exception
                If TypeOf ex Is StrongTypingException Then
                    intAdresaCladire = 0
                End If
                Err.Clear()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Se adauga o adresa noua pentru cladire
    ''' </summary>
    Private Sub cmdBuildAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuildAddress.Click

        ' With an existing address, the dialog edits that row in place and only the label is
        ' refreshed. Otherwise, on OK the dialog's new row is added to the Address table and its
        ' key is kept for SaveBuilding.
        Dim frm As New frmAdresa

        If intAdresaCladire <> 0 Then
            frm._currentaddress = _cpfile.Address.Select("ADDRESSID=" & intAdresaCladire)(0)
            frm.ShowDialog(Me)
            If frm.DialogResult = DialogResult.OK Then
                txtAddress.Text = frmMain.ShowAddress(frm._currentaddress)
            End If
        Else
            frm._currentaddress = Nothing
            frm.ShowDialog(Me)
            If frm.DialogResult = DialogResult.OK Then

                _cpfile.Address.AddAddressRow(frm._currentaddress)
                intAdresaCladire = frm._currentaddress.ADDRESSID
                txtAddress.Text = frmMain.ShowAddress(frm._currentaddress)
            End If

        End If
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        frm.Dispose()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' On any failed check the form stays open with the bad fields highlighted.
        If Not SaveBuilding() Then
            Exit Sub
        End If

        ' The caller sees OK only after SaveBuilding has written the row.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtSupActe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupActe.TextChanged

    End Sub

    Private Sub chkAreActe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAreActe.CheckedChanged

    End Sub

    Private Sub txtMeasuredArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMeasuredArea.TextChanged

    End Sub

    Private Sub txtBuildNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuildNo.TextChanged

    End Sub

End Class
