''' <summary>
''' Dialog that edits one approval row: on load it either creates a fresh row from the Approval
''' table or fills the controls from the row the caller put in _currentapproval. SaveApproval checks
''' the required text fields and the optional approval group, then copies the trimmed values into
''' that same row. Dates are shown as "dd.MM.yyyy" and parsed under the ro-RO culture, which is
''' switched back to en-US on every return. The OK button closes the form only when SaveApproval
''' succeeds.
''' </summary>
Public Class frmApproval

	Public _currentapproval As CPXML.ApprovalRow

	Private booInputIncorect As Boolean = False
	Private booEditare As Boolean = False

	Private Sub frmApproval_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		PopulateDictionaries()

		' The caller sets _currentapproval before showing the form to edit a row. When it is left
		' unset, a new detached row is built for filling in.
		If _currentapproval Is Nothing Then
			_currentapproval = _cpfile.Approval.NewApprovalRow
			booEditare = False
		Else
			PopulateControls()
			booEditare = True
		End If

	End Sub

	Private Sub PopulateDictionaries()

		Dim tblDictionary As DataTable
		' The copy is filtered and sorted, so the shared Dictionary table's default view is left
		' untouched.
		tblDictionary = _nomenclator.Tables("Dictionary").Copy

		'issueby list
		tblDictionary.DefaultView.RowFilter = "DICTIONARYCODE = 'ISSUEDBY'"
		tblDictionary.DefaultView.Sort = "DICTIONARYITEMNAME"
		Me.cmbTechIssuedBy.DisplayMember = "DICTIONARYITEMNAME"
		Me.cmbTechIssuedBy.ValueMember = "DICTIONARYITEMCODE"
		Me.cmbTechIssuedBy.DataSource = tblDictionary
		' Setting DataSource selects the first item, so the selection is cleared afterwards to
		' show no issuer.
		Me.cmbTechIssuedBy.SelectedIndex = -1

	End Sub

	Private Sub PopulateControls()
		Me.txtTechBeneficiary.Text = Me._currentapproval.BENEFICIARY
		Me.txtTechExecutant.Text = Me._currentapproval.EXECUTANT
		Me.txtTechName.Text = Me._currentapproval.NAME
		Me.txtTechPurpose.Text = Me._currentapproval.PURPOSE
		Me.txtTechApprovalNo.Text = Me._currentapproval.APPROVALNO
		' The null test must come first, because reading a null column of a typed row throws.
		If Not (Me._currentapproval.IsAPPROVALISSUEDBYNull OrElse Me._currentapproval.APPROVALISSUEDBY = "") Then
			Me.cmbTechIssuedBy.SelectedValue = Me._currentapproval.APPROVALISSUEDBY
		Else
			cmbTechIssuedBy.SelectedIndex = -1
		End If
		If Me._currentapproval.IsAPPROVALDATENull Then
			Me.dtTechApprovalDate.Text = ""
		Else
			Me.dtTechApprovalDate.Text = Format(Me._currentapproval.APPROVALDATE, "dd.MM.yyyy")
		End If
	End Sub

	Public Function SaveApproval() As Boolean
		Dim booSaveApproval As Boolean = True

		If Trim(Me.txtTechExecutant.Text) = "" Then
			MsgBox("Nu ati completat denumirea/numele executantului lucrarii.", MsgBoxStyle.Critical, "Eroare")
			booSaveApproval = False

		End If

		If Trim(Me.txtTechBeneficiary.Text) = "" Then
			MsgBox("Nu ati completat denumirea/numele beneficiarului lucrarii.", MsgBoxStyle.Critical, "Eroare")
			booSaveApproval = False
		End If

		If Trim(Me.txtTechName.Text) = "" Then
			MsgBox("Nu ati completat denumirea lucrarii.", MsgBoxStyle.Critical, "Eroare")
			booSaveApproval = False
		End If

		If Trim(Me.txtTechPurpose.Text) = "" Then
			MsgBox("Nu ati completat obiectul lucrarii.", MsgBoxStyle.Critical, "Eroare")
			booSaveApproval = False
		End If

		' IsDate and DateValue below read the masked text under this culture, so "dd.MM.yyyy"
		' input such as 15.03.2021 parses as day 15, month 3.
		My.Application.ChangeCulture("ro-RO")

		' Number, issuer and date are all-or-nothing. For example, entering only a number shows
		' the issuer and date errors, while leaving all three empty passes.
		If (Trim(Me.txtTechApprovalNo.Text) <> "" OrElse Me.dtTechApprovalDate.MaskCompleted) OrElse (Me.cmbTechIssuedBy.SelectedIndex >= 0) Then
			If Trim(Me.txtTechApprovalNo.Text) = "" Then
				MsgBox("Nu ati completat numarul avizului.", MsgBoxStyle.Critical, "Eroare")
				booSaveApproval = False
			End If

			If Me.cmbTechIssuedBy.SelectedIndex < 0 Then
				MsgBox("Nu ati selectat autoritatea emitenta a avizului.", MsgBoxStyle.Critical, "Eroare")
				booSaveApproval = False
			End If

			If Not Me.dtTechApprovalDate.MaskCompleted Then
				MsgBox("Nu ati completat data avizului.", MsgBoxStyle.Critical, "Eroare")
				booSaveApproval = False
			ElseIf Me.dtTechApprovalDate.MaskCompleted Then
				' A full mask does not ensure a real date. For example, 31.02.2021 fills every
				' position but fails IsDate.
				If Not IsDate(Me.dtTechApprovalDate.Text) Then
					MsgBox("Data introdusa este incorecta. Verificati data introdusa sau setarile din Regional Settings", MsgBoxStyle.Critical, "Eroare")
					booSaveApproval = False
				End If
			End If
		End If
		If booSaveApproval = False Then
			My.Application.ChangeCulture("en-US")
			Return booSaveApproval
		End If

		Me._currentapproval.BENEFICIARY = Trim(Me.txtTechBeneficiary.Text)
		Me._currentapproval.EXECUTANT = Trim(Me.txtTechExecutant.Text)
		Me._currentapproval.NAME = Trim(Me.txtTechName.Text)
		Me._currentapproval.PURPOSE = Trim(Me.txtTechPurpose.Text)
		Me._currentapproval.APPROVALNO = Trim(Me.txtTechApprovalNo.Text)
		If Me.cmbTechIssuedBy.SelectedIndex > -1 Then
			Me._currentapproval.APPROVALISSUEDBY = CStr(Me.cmbTechIssuedBy.SelectedValue)
		Else
			Me._currentapproval.APPROVALISSUEDBY = ""
		End If
		If Me.dtTechApprovalDate.MaskCompleted Then
			Me._currentapproval.APPROVALDATE = DateValue(Me.dtTechApprovalDate.Text)
		Else
			Me._currentapproval.SetAPPROVALDATENull()
		End If

		' The form must be shown with a frmMain owner. With any other owner this cast throws.
		Me._currentapproval.LANDID = CType(Me.Owner, frmMain).currentlandid

		My.Application.ChangeCulture("en-US")

		Return True

	End Function


	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

		If Not SaveApproval() Then
			Exit Sub
		End If

		Me.DialogResult = DialogResult.OK
		Me.Close()

	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub cmbTechIssuedBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTechIssuedBy.KeyDown
		' Delete clears the issuer so the optional approval group can be emptied again.
		If e.KeyCode = Keys.Delete Then
			Me.cmbTechIssuedBy.SelectedIndex = -1
		End If
	End Sub

End Class
