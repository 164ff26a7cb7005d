' Dialog that edits one parcel row of the land currently selected on the main form. On load it
' binds the use-category combo to a filtered, sorted copy of the dictionary table. It then either
' starts a new row with a proposed number or fills the controls from the row it was given. The
' three numeric boxes filter keystrokes through KeyDown/KeyPress pairs that share one flag. OK
' runs SaveParcel, which checks every field, marks bad ones pink, and writes into the row only
' when all checks pass; only then does the dialog close with OK.
Imports System.Windows.Forms
Imports System

Public Class frmParcela
    ''' <summary>
    ''' Set by the caller before the form loads to edit an existing row; if it is Nothing, Load
    ''' creates a new row with NewParcelRow. SaveParcel only assigns the row's fields.
    ''' </summary>
    Public currentParcel As CPXML.ParcelRow
    ''' <summary>
    ''' Shared by all three numeric boxes. KeyDown clears it, then sets it for a rejected key, and
    ''' the next KeyPress drops that key's character before it reaches the text.
    ''' </summary>
    Private booInputIncorect As Boolean = False

    Private Sub txtNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumber.KeyDown
        'Accept only digits, DEL and BACKSPACE
        booInputIncorect = False
        ' VB's And binds tighter than Or, so each range is grouped as intended. The Shift test
        ' also rejects shifted digit keys, such as Shift+1, which types '!'.
        If Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Or e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumber.KeyPress
        ' KeyPress follows KeyDown for the same keystroke, so setting Handled here stops the
        ' rejected key's character. The flag is reset so the next key is not dropped too.
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    Private Sub txtMeasuredArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMeasuredArea.KeyDown
        'Accept only digits, DEL and BACKSPACE and decimal separator
        booInputIncorect = False
        ' Same filter as the number box, but it also lets through the numpad Decimal, period and
        ' comma keys so either separator can be typed.
        If Not (e.KeyCode >= Keys.PrintScreen And e.KeyCode <= Keys.D9 Or e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Decimal Or e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Oemcomma) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtMeasuredArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMeasuredArea.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    Private Sub txtTaxValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTaxValue.KeyDown
        'Accept only digits, DEL and BACKSPACE and decimal separator
        booInputIncorect = False
        If Not (e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Or e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Or e.KeyCode = Keys.Decimal Or e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Oemcomma) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtTaxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTaxValue.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if every check passes and every assignment succeeds. The result is kept in
    ''' the function name, so all checks run and each shows its own message instead of stopping at
    ''' the first failure. The editing flag skips the grid uniqueness scan.
    ''' </summary>
    Private Function SaveParcel(ByVal editing As Boolean) As Boolean
        'Verify user entered data
        SaveParcel = True

        'Check parcel number
        If Not IsNumeric(txtNumber.Text) Then
            txtNumber.BackColor = Color.Pink
            MsgBox("Nu ati introdus numar parcela", MsgBoxStyle.Exclamation, "Validare Parcela")
            SaveParcel = False
        Else
            txtNumber.BackColor = Color.White
        End If
        'Verify for unique parcel number
        If frmMain.dgParcels.Rows.Count > 0 And Not editing Then
            txtNumber.BackColor = Color.Pink
            Dim i As Int16
            For i = 0 To frmMain.dgParcels.Rows.Count - 1
                If frmMain.dgParcels.Rows(i).Cells(0).Value = txtNumber.Text Then
                    txtNumber.BackColor = Color.Pink
                    MsgBox("Numar parcela introdus nu este unic.", MsgBoxStyle.Exclamation, "Validare Parcela")
                    SaveParcel = False
                End If
            Next
        End If

        ' Limits the check to the parcels of the land currently selected on the main form. The
        ' loop skips the row's own PARCELID, so saving an existing parcel with its unchanged
        ' number does not conflict with itself.
        Dim parcels() As DataRow = modMain._cpfile.Parcel.Select("LANDID=" & frmMain.currentlandid)

        'Check that no other parcel of the land uses the same number
        For Each parcel As CPXML.ParcelRow In parcels
            If UCase(parcel.NUMBER) = txtNumber.Text And parcel.PARCELID <> currentParcel.PARCELID Then
                txtNumber.BackColor = Color.Pink
                MsgBox("Numarul parcelei exista in lista curenta de parcele." & vbCrLf & "Completati numarul parcelei.", MsgBoxStyle.Exclamation, "Validare Parcele")
                SaveParcel = False
                Exit For
            End If
        Next

        'Check if the measured area is a valid number
        If Not IsNumeric(Replace(txtMeasuredArea.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) Then
            txtMeasuredArea.BackColor = Color.Pink
            MsgBox("Suprafata masurata introdusa nu este o valoarea numerica.", MsgBoxStyle.Exclamation, "Validare Parcela")
            SaveParcel = False
        Else
            ' Reached only when the text is numeric, so the late-bound comparison with 0 can
            ' convert it.
            If txtMeasuredArea.Text = 0 Then
                txtMeasuredArea.BackColor = Color.Pink
                MsgBox("Suprafata masurata nu trebuie sa aiba valoarea 0.", MsgBoxStyle.Critical, "Validare Constructii")
                SaveParcel = False
            Else
                txtMeasuredArea.BackColor = Color.White
            End If
        End If

        If cmbUseCategory.Text = "" Then
            cmbUseCategory.BackColor = Color.Pink
            MsgBox("Nu ati selectat categoria de folosinta a parcelei.", MsgBoxStyle.Exclamation, "Validare Parcela")
            SaveParcel = False
        Else
            cmbUseCategory.BackColor = Color.White
        End If

        ' The tax value is optional: empty text skips this check, and the save step then sets the
        ' column to null.
        If txtTaxValue.Text <> "" Then
            If Not IsNumeric(Replace(txtTaxValue.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) Then
                txtTaxValue.BackColor = Color.Pink
                MsgBox("Valoarea de impozitare introdusa nu este o valoarea numerica.", MsgBoxStyle.Exclamation, "Validare Parcela")
                SaveParcel = False
            Else
                txtTaxValue.BackColor = Color.White
            End If
        Else
        End If

        ' Leaving before the Try block keeps the row unchanged when any entry is invalid.
        If Not SaveParcel Then Exit Function 'There are invalid user entries, exit

        'Save parcel
        Try
            With currentParcel
                .LANDID = frmMain.currentlandid
                .NUMBER = Trim(txtNumber.Text)
                If txtMeasuredArea.Text <> "" Then .MEASUREDAREA = Replace(txtMeasuredArea.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                .USECATEGORY = cmbUseCategory.SelectedValue
                ' CheckState converts by value: Unchecked (0) gives False; Checked (1) and
                ' Indeterminate (2) give True.
                .INTRAVILAN = CType(chkIntravilan.CheckState, Boolean)
                ' Empty text stores null through SetTAXVALUENull, which PopulateControls detects
                ' with IsTAXVALUENull when the parcel is reopened.
                If txtTaxValue.Text <> "" Then .TAXVALUE = Replace(txtTaxValue.Text, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Else .SetTAXVALUENull()
                .TITLENO = Trim(txtTitleNo.Text)
                .LANDPLOTNO = Trim(txtLandPlotNo.Text)
                .PARCELNO = Trim(txtParcelNo.Text)
                .TOPONO = Trim(txtTopoNo.Text)
                .NOTES = Trim(txtNotes.Text)
            End With
            Return SaveParcel
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The dialog closes with OK only after a successful save; otherwise it stays open with the
        ' invalid fields marked.
        If Not SaveParcel(True) Then Exit Sub 'There are invalid user entries, exit
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PopulateControls()
        ' Any failure reading a field jumps to the handler, so controls after that field stay
        ' unfilled. The error number is used as the message box title.
        On Error GoTo PopulateError
        With currentParcel
            txtNumber.Text = .NUMBER
            txtMeasuredArea.Text = .MEASUREDAREA
            cmbUseCategory.SelectedValue = .USECATEGORY
            If .INTRAVILAN = True Then chkIntravilan.CheckState = CheckState.Checked Else chkIntravilan.CheckState = CheckState.Unchecked
            ' The optional columns are read only when they are not null, because reading a null
            ' column of a typed row throws.
            If Not .IsTAXVALUENull Then txtTaxValue.Text = .TAXVALUE
            If Not .IsTITLENONull Then txtTitleNo.Text = .TITLENO
            If Not .IsLANDPLOTNONull Then txtLandPlotNo.Text = .LANDPLOTNO
            If Not .IsPARCELNONull Then txtParcelNo.Text = .PARCELNO
            If Not .IsTOPONONull Then txtTopoNo.Text = .TOPONO
            If Not .IsNOTESNull Then txtNotes.Text = .NOTES
        End With
        Exit Sub
PopulateError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
        Err.Clear()
    End Sub

    Private Sub frmParcela_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Populate the category of use
        Dim dicTable As DataTable

        ' Works on a copy so the added column, filter and sort do not change the shared
        ' nomenclator table.
        dicTable = _nomenclator.Tables("Dictionary").Copy
        dicTable.DefaultView.RowFilter = "DICTIONARYCODE= 'USECAT'"

        Dim colDisplay As DataColumn = New DataColumn
        With colDisplay
            .DataType = Type.GetType("System.String")
            .ColumnName = "Display"
            ' Combines code and name for display, so code X with name Y shows as "X - Y". The
            ' stored value is still DICTIONARYITEMCODE.
            .Expression = "DICTIONARYITEMCODE + ' - ' + DICTIONARYITEMNAME"
        End With

        dicTable.Columns.Add(colDisplay)


        cmbUseCategory.ValueMember = "DICTIONARYITEMCODE"
        cmbUseCategory.DisplayMember = "Display"
        ' Binding a DataTable uses its DefaultView, so the USECAT filter and this sort both apply
        ' to the combo list.
        dicTable.DefaultView.Sort = colDisplay.ColumnName
        cmbUseCategory.DataSource = dicTable
        ' Clears the automatic first selection so a new parcel starts with no category; empty text
        ' then fails validation.
        cmbUseCategory.SelectedIndex = -1

        If currentParcel Is Nothing Then
            'New parcel
            currentParcel = _cpfile.Parcel.NewParcelRow
            'Generate a parcel number
            txtNumber.Text = GenerateParcelNo()
        Else
            'Editing/viewing an existing parcel
            PopulateControls()
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the highest NUMBER among the current land's parcels. For example,
    ''' numbers 1, 3 and 7 give 8, and a land with no parcels gives 1. The land id is read through
    ''' Owner, so the dialog must be shown with the main form as its owner.
    ''' </summary>
    Private Function GenerateParcelNo() As Int32
        Dim maxparcelnumber As Int32 = 0
        Dim parcels() As DataRow = _cpfile.Parcel.Select("LANDID=" & CType(Me.Owner, frmMain).currentlandid)

        For Each parcel As CPXML.ParcelRow In parcels
            If parcel.NUMBER > maxparcelnumber Then maxparcelnumber = parcel.NUMBER
        Next

        Return maxparcelnumber + 1
    End Function

    Private Sub cmdOk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmdOk.KeyDown

    End Sub
End Class
