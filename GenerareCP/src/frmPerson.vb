''' <summary>
''' Edits one person row through a modal dialog; the person can be a natural person, a legal entity
''' or the state. Load fills the two lookup combos from _nomenclator. It then either creates a
''' detached new row from _cpfile.Person or copies an existing row into the controls. The
''' radio-button click handlers show, hide or enable fields for the chosen kind. On OK, SavePerson
''' validates the input (CNP or CUI checksums, duplicate codes, all-or-nothing identity-card fields)
''' and only then writes the values into _currentperson, while the address is edited through
''' frmAdresa and linked by ADDRESSID.
''' </summary>
Public Class frmPerson
    ''' <summary>
    ''' Row being edited. Set it before showing the form to edit an existing person, or leave it
    ''' Nothing so Load creates a new row. SavePerson writes into this same object, so changes land
    ''' directly on the row the caller holds.
    ''' </summary>
    Public _currentperson As CPXML.PersonRow
    ''' <summary>
    ''' Flag shared by the IDCODE key handlers and the name checks in SavePerson. KeyDown sets it
    ''' for a disallowed key so the following KeyPress swallows the character, and SavePerson reads
    ''' it after testalfanumeric.
    ''' </summary>
    Dim booInputIncorect As Boolean = False
    ''' <summary>
    ''' True when an existing row was loaded. SavePerson then leaves the row's own PERSONID out of
    ''' the duplicate-CNP search.
    ''' </summary>
    Dim booEditare As Boolean = False
    ''' <summary>
    ''' The dictionaries are bound before PopulateControls so that setting SelectedValue for card
    ''' type and citizenship can find matching items. A row from NewPersonRow is not yet part of the
    ''' Person table.
    ''' </summary>
    Private Sub frmPerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDictionaries()
        If _currentperson Is Nothing Then
            _currentperson = _cpfile.Person.NewPersonRow
            booEditare = False
        Else
            PopulateControls()
            booEditare = True
        End If


    End Sub

    ''' <summary>
    ''' Each combo gets its own copy of the Dictionary table, so the RowFilter and Sort on one
    ''' default view do not affect the other combo or the source table. Card type starts with no
    ''' selection, and citizenship defaults to the item whose code is RO.
    ''' </summary>
    Private Sub PopulateDictionaries()
        Dim dtFromNomenclator As DataTable = _nomenclator.Tables("Dictionary").Copy()
        dtFromNomenclator.DefaultView.RowFilter = "DICTIONARYCODE = 'IDCARDTYPE'"
        cmbCardType.DataSource = dtFromNomenclator
        cmbCardType.DisplayMember = "DICTIONARYITEMNAME"
        cmbCardType.ValueMember = "DICTIONARYITEMCODE"
        cmbCardType.SelectedIndex = -1
        Dim toolTip1 As New ToolTip
        toolTip1.ToolTipTitle = "Tip Act de Identitate"
        toolTip1.SetToolTip(Me.cmbCardType, "Apasati DELETE pentru a anula selectia.")

        Dim dtFromNomenclatorCountry As DataTable = _nomenclator.Tables("Dictionary").Copy()
        dtFromNomenclatorCountry.DefaultView.RowFilter = "DICTIONARYCODE = 'COUNTRY'"
        dtFromNomenclatorCountry.DefaultView.Sort = "DICTIONARYITEMNAME"
        cmbCitizenShip.DataSource = dtFromNomenclatorCountry
        cmbCitizenShip.DisplayMember = "DICTIONARYITEMNAME"
        cmbCitizenShip.ValueMember = "DICTIONARYITEMCODE"
        cmbCitizenShip.SelectedValue = "RO"

    End Sub
    ''' <summary>
    ''' Copies the row into the controls, choosing the radio button from ISPHYSICAL and, for
    ''' non-physical rows, from IDCODE. Rows whose IDCODE is "0" (what SavePerson writes for the
    ''' state option) or the literal state-institutions text are shown as the state, with only the
    ''' name and code filled.
    ''' </summary>
    Private Sub PopulateControls()
        If _currentperson.ISPHYSICAL Then
            rdPhysicalPerson.Checked = True
            txtFirstName.Text = _currentperson.FIRSTNAME
            txtLastName.Text = _currentperson.LASTNAME
            txtInitial.Text = _currentperson.FATHERINITIAL
            txtPreviousName.Text = _currentperson.PREVIOUSLASTNAME
            txtIDCODE.Text = _currentperson.IDCODE


            cmbCitizenShip.SelectedValue = _currentperson.CITIZENSHIPCOUNTRY

            ' An empty IDCARDTYPE means no card was entered, so it maps to no selection instead of
            ' a lookup that would match no item.
            If _currentperson.IDCARDTYPE <> "" Then
                cmbCardType.SelectedValue = _currentperson.IDCARDTYPE
            Else
                cmbCardType.SelectedIndex = -1
            End If
            txtCardSerialNo.Text = _currentperson.IDCARDSERIALNO
            txtCardNumber.Text = _currentperson.IDCARDNUMBER

            txtPhone.Text = _currentperson.PHONE
            txtEmail.Text = _currentperson.EMAIL

        Else
            If _currentperson.IDCODE = "Institutiile Statului" Or _currentperson.IDCODE = "0" Then
                rdStatulRoman.Checked = True
                txtFirstName.Text = _currentperson.FIRSTNAME
                txtIDCODE.Text = _currentperson.IDCODE
            Else
                rdJuridicalPerson.Checked = True
                txtFirstName.Text = _currentperson.FIRSTNAME
                txtIDCODE.Text = _currentperson.IDCODE


                cmbCitizenShip.SelectedValue = _currentperson.CITIZENSHIPCOUNTRY

                If _currentperson.IDCARDTYPE <> "" Then
                    cmbCardType.SelectedValue = _currentperson.IDCARDTYPE
                Else
                    cmbCardType.SelectedIndex = -1
                End If
                txtCardSerialNo.Text = _currentperson.IDCARDSERIALNO
                txtCardNumber.Text = _currentperson.IDCARDNUMBER

                txtPhone.Text = _currentperson.PHONE
                txtEmail.Text = _currentperson.EMAIL

            End If

        End If
        ' The address text is composed by frmMain.ShowAddress from the linked Address row; a
        ' person without ADDRESSID leaves the field blank.
        If Not _currentperson.IsADDRESSIDNull Then
            txtComposedAddress.Text = frmMain.ShowAddress(_cpfile.Address.FindByADDRESSID(_currentperson.ADDRESSID))
        End If

    End Sub
    ''' <summary>
    ''' Decides for each key whether the next character may reach the box. Allowed keys are the
    ''' top-row digits (the PrintScreen..D9 range also spans keys such as Insert and Delete), the
    ''' keypad digits, Delete and Backspace, and only without Shift. Each KeyDown overwrites the
    ''' flag.
    ''' </summary>
    Private Sub txtIDCODE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIDCODE.KeyDown
        If Not ((e.KeyCode >= Keys.PrintScreen And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9) _
            Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Or e.Shift Then
            booInputIncorect = True
        Else
            booInputIncorect = False
        End If

    End Sub
    ''' <summary>
    ''' KeyPress follows KeyDown for character keys. Setting Handled drops the character, and the
    ''' flag is reset so one rejected key does not block the next.
    ''' </summary>
    Private Sub txtIDCODE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDCODE.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If

    End Sub
    ''' <summary>
    ''' Validates by the selected person kind, showing a message box for each problem and collecting
    ''' the outcome in booValid, so several messages can appear in one attempt. Nothing is written
    ''' to _currentperson unless every check passes. The return value tells cmdOk_Click whether to
    ''' close.
    ''' </summary>
    Public Function SavePerson() As Boolean
        'validation of input
        Dim booValid As Boolean = True
        Dim mesaj As String = ""
        Dim rowperson As DataRow
        Dim drPersoana As CPXML.PersonRow
        Dim i As Integer
        Dim rows As DataRow()
        If rdPhysicalPerson.Checked Then
            If Trim(txtFirstName.Text) = "" Then
                MsgBox("Nu ati completat numele persoanei fizice.", MsgBoxStyle.Exclamation, "Validare Persoana")
                booValid = False
            Else
                'Check for alfanumeric
                testalfanumeric(txtFirstName.Text)
                If booInputIncorect = True Then
                    MsgBox("Numele  persoanei trebuie sa fie alfanumeric.", MsgBoxStyle.Exclamation, "Validare Persoana")
                    booValid = False
                    txtFirstName.Focus()
                End If
            End If
            If Trim(txtLastName.Text) = "" Then
                MsgBox("Nu ati completat prenumele persoanei fizice.", MsgBoxStyle.Exclamation, "Validare Persoana")
                booValid = False
            Else
                'Check for alfanumeric
                testalfanumeric(txtLastName.Text)
                If booInputIncorect = True Then
                    MsgBox("Prenumele persoanei trebuie sa fie alfanumeric.", MsgBoxStyle.Exclamation, "Validare Persoana")
                    booValid = False
                    txtLastName.Focus()
                End If
            End If
            ' A CNP is optional; when present it must be numeric, pass VerifyCNP and not belong to
            ' another natural person.
            If Trim(txtIDCODE.Text) <> "" Then
                ' IsNumeric alone accepts text with signs or decimals; VerifyCNP then requires
                ' each of the 13 characters to be a digit.
                If IsNumeric(Trim(txtIDCODE.Text)) Then
                    If Not VerifyCNP(mesaj) Then
                        MsgBox(mesaj, MsgBoxStyle.Exclamation, "Validare Persoana")
                        booValid = False
                    End If
                Else
                    MsgBox("CNP-ul trebuie sa fie numeric", MsgBoxStyle.Critical, "Input incorect")
                    booValid = False
                End If
                ' When adding, every natural-person row is compared. Rows with a null or blank
                ' IDCODE are skipped, so empty codes never count as duplicates.
                If Not booEditare Then
                    For Each rowperson In _cpfile.Person
                        If rowperson("ISPHYSICAL") = True _
                            AndAlso Not DirectCast(rowperson, CPXML.PersonRow).IsIDCODENull _
                            AndAlso rowperson("IDCODE") = Trim(txtIDCODE.Text) _
                            AndAlso Not Trim(rowperson("IDCODE")) = "" Then
                            MsgBox("CNP-ul introdus a fost folosit pentru alta persoana fizica", MsgBoxStyle.Critical, "Eroare")
                            booValid = False
                            Exit For
                        End If
                    Next
                Else
                    ' When editing, the row's own PERSONID is filtered out first, so saving an
                    ' unchanged CNP does not match itself.
                    rows = _cpfile.Person.Select("NOT PERSONID=" & _currentperson.PERSONID)
                    For i = 0 To rows.Length - 1
                        drPersoana = DirectCast(rows(i), CPXML.PersonRow)
                        If drPersoana.ISPHYSICAL = True AndAlso Not drPersoana.IsIDCODENull AndAlso drPersoana.IDCODE = Trim(txtIDCODE.Text) AndAlso Not drPersoana.IDCODE = "" Then
                            MsgBox("CNP-ul introdus a fost folosit pentru alta persoana fizica", MsgBoxStyle.Critical, "Eroare")
                            booValid = False
                            Exit For
                        End If
                    Next
                End If

            End If



        ElseIf rdJuridicalPerson.Checked Then
            If Trim(txtFirstName.Text) = "" Then
                MsgBox("Nu ati completat denumirea persoanei juridice.", MsgBoxStyle.Exclamation, "Validare Persoana")
                booValid = False
            End If
            ' The CUI is optional; when present it must be numeric and pass VerifyCUI. The
            ' duplicate search among legal-entity rows runs only when adding.
            If Trim(txtIDCODE.Text) <> "" Then
                If IsNumeric(Trim(txtIDCODE.Text)) Then
                    If Not VerifyCUI(mesaj) Then
                        MsgBox(mesaj, MsgBoxStyle.Exclamation, "Validare Persoana")
                        booValid = False
                    End If
                Else
                    MsgBox("CUI-ul trebuie sa fie numeric", MsgBoxStyle.Critical, "Input incorect")
                    booValid = False
                End If
                If Not booEditare Then
                    For Each rowperson In _cpfile.Person
                        If rowperson("ISPHYSICAL") = False AndAlso Not DirectCast(rowperson, CPXML.PersonRow).IsIDCODENull AndAlso rowperson("IDCODE") = Trim(txtIDCODE.Text) Then
                            MsgBox("CUI-ul introdus a fost folosit pentru  alta persoana juridica", MsgBoxStyle.Critical, "Eroare")
                            booValid = False
                            Exit For
                        End If
                    Next
                End If
            End If
        Else
            ' The state option needs only a name.
            If Trim(txtFirstName.Text) = "" Then
                MsgBox("Nu ati completat denumirea.", MsgBoxStyle.Exclamation, "Validare Persoana")
                booValid = False
            End If

        End If
        ' Identity-card fields are all-or-nothing: either a selected type with both serial and
        ' number filled, or no type with both empty. For example, a chosen type with a number but
        ' a blank serial fails both halves and is rejected, whatever the person kind.
        If Not ((cmbCardType.SelectedIndex >= 0 And Not Trim(txtCardNumber.Text) = "" And Not Trim(txtCardSerialNo.Text) = "") _
            Or (cmbCardType.SelectedIndex = -1 And Trim(txtCardNumber.Text) = "" And Trim(txtCardSerialNo.Text) = "")) Then

            MsgBox("Pentru validarea actului de identitate trebuie sa aveti completate toate campurile." & vbCrLf & _
                   "Daca nu puteti introduce actul de identitate lasati toate campurile necompletate", MsgBoxStyle.Exclamation, "Validare persoana")
            booValid = False

        End If
        If Not booValid Then
            Return False
        End If

        ' From here the row is written. Name parts that belong only to natural persons are blanked
        ' for the other two kinds.
        _currentperson.FIRSTNAME = txtFirstName.Text
        If rdJuridicalPerson.Checked Then
            _currentperson.LASTNAME = ""
            _currentperson.FATHERINITIAL = ""
            _currentperson.PREVIOUSLASTNAME = ""
        End If
        If rdStatulRoman.Checked Then
            _currentperson.LASTNAME = ""
            _currentperson.FATHERINITIAL = ""
            _currentperson.PREVIOUSLASTNAME = ""
        End If
        If rdPhysicalPerson.Checked Then
            _currentperson.LASTNAME = txtLastName.Text
            _currentperson.FATHERINITIAL = txtInitial.Text
            _currentperson.PREVIOUSLASTNAME = txtPreviousName.Text
        End If
        ' The state kind always stores IDCODE "0", which PopulateControls recognises to restore
        ' the state option.
        If rdStatulRoman.Checked Then
            _currentperson.IDCODE = "0"
        Else
            _currentperson.IDCODE = txtIDCODE.Text
        End If

        ' No card type is stored as an empty string, matching the empty check in PopulateControls.
        If cmbCardType.SelectedIndex > -1 Then
            _currentperson.IDCARDTYPE = cmbCardType.SelectedValue
        Else
            _currentperson.IDCARDTYPE = ""
        End If
        _currentperson.IDCARDSERIALNO = txtCardSerialNo.Text
        _currentperson.IDCARDNUMBER = txtCardNumber.Text

        If cmbCitizenShip.SelectedIndex > -1 Then
            _currentperson.CITIZENSHIPCOUNTRY = cmbCitizenShip.SelectedValue
        Else
            _currentperson.CITIZENSHIPCOUNTRY = ""
        End If
        ' ISPHYSICAL follows the radio buttons. When none is checked, it keeps the row's previous
        ' or default value.
        If rdJuridicalPerson.Checked Or rdStatulRoman.Checked Then
            _currentperson.ISPHYSICAL = False
        End If
        If rdPhysicalPerson.Checked Then
            _currentperson.ISPHYSICAL = True
        End If
        _currentperson.PHONE = Trim(txtPhone.Text)
        _currentperson.EMAIL = Trim(txtEmail.Text)
        ' FILEID comes from the first FileDescription row, so that table must hold at least one
        ' row or this line throws.
        _currentperson.FILEID = DirectCast(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEID

        Return True
    End Function
    ''' <summary>
    ''' The dialog stays open when validation fails, so the user can correct the fields.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Not SavePerson() Then
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the layout for a legal entity: one name field labelled as a designation, the code
    ''' labelled CUI and shown bold, the identity-card group disabled and citizenship hidden. Hidden
    ''' fields keep their text; SavePerson blanks the natural-person name parts on save.
    ''' </summary>
    Private Sub rdJuridicalPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdJuridicalPerson.Click

        If rdJuridicalPerson.Checked Then
            lblFirstName.Text = "Denumire"
            lblCNP.Visible = True
            lblCNP.Text = "CUI"
            lblLastName.Visible = False
            txtLastName.Visible = False
            lblInitial.Visible = False
            txtInitial.Visible = False
            lblPreviousName.Visible = False
            txtPreviousName.Visible = False
            grpIdentity.Enabled = False
            lblCitizenShip.Visible = False
            cmbCitizenShip.Visible = False
            txtIDCODE.Visible = True
            txtPhone.Enabled = True
            lblPhone.Enabled = True
            txtEmail.Enabled = True
            lblEmail.Enabled = True
            cmdAddress.Visible = True
            txtIDCODE.Enabled = True
            lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Bold)


        End If
    End Sub

    ''' <summary>
    ''' Shows every natural-person field and labels the code CNP. The code box is enabled only when
    ''' the selected citizenship is RO; for any other country it is disabled and cleared, so a
    ''' foreign citizen is saved without a CNP.
    ''' </summary>
    Private Sub rdPhysicalPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdPhysicalPerson.Click

        If rdPhysicalPerson.Checked Then
            lblFirstName.Text = "Nume"
            lblCNP.Visible = True
            lblCNP.Text = "CNP"
            lblLastName.Visible = True
            txtLastName.Visible = True
            lblInitial.Visible = True
            txtInitial.Visible = True
            lblPreviousName.Visible = True
            txtPreviousName.Visible = True
            grpIdentity.Enabled = True
            lblCitizenShip.Visible = True
            cmbCitizenShip.Visible = True
            txtIDCODE.Visible = True
            txtPhone.Enabled = True
            lblPhone.Enabled = True
            txtEmail.Enabled = True
            lblEmail.Enabled = True
            cmdAddress.Visible = True
            cmdAddress.Text = "Adauga/Modifica Domiciliu"
            ' The DataRowView test skips the moment during binding when SelectedValue still holds
            ' the whole row instead of its code.
            If (Not TypeOf (cmbCitizenShip.SelectedValue) Is DataRowView) And cmbCitizenShip.SelectedIndex <> -1 Then
                If Not cmbCitizenShip.SelectedValue.ToString = "RO" Then
                    lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Regular)
                    txtIDCODE.Enabled = False
                    txtIDCODE.Text = ""
                Else
                    lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Bold)
                    txtIDCODE.Enabled = True
                End If

            End If
        Else
            ' Reached when the click leaves this button unchecked; the address button is then
            ' labelled for a seat address.
            cmdAddress.Text = "Adauga/Modifica Sediu"

        End If

    End Sub

    ''' <summary>
    ''' The state kind keeps only the name field. Code, phone, email, citizenship, identity card and
    ''' the address button are hidden or disabled, and SavePerson stores IDCODE as "0" regardless of
    ''' the hidden box.
    ''' </summary>
    Private Sub rdStatulRoman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdStatulRoman.Click
        If rdStatulRoman.Checked Then
            lblFirstName.Text = "Denumire"
            lblCNP.Visible = False
            lblLastName.Visible = False
            txtLastName.Visible = False
            lblInitial.Visible = False
            txtInitial.Visible = False
            lblPreviousName.Visible = False
            txtPreviousName.Visible = False
            grpIdentity.Enabled = False
            lblCitizenShip.Visible = False
            cmbCitizenShip.Visible = False
            txtIDCODE.Visible = False
            txtPhone.Enabled = False
            lblPhone.Enabled = False
            txtEmail.Enabled = False
            lblEmail.Enabled = False
            cmdAddress.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Empties the text fields so the form can be reused; citizenship and the radio buttons are
    ''' left as they are.
    ''' </summary>
    Public Sub Curatare()
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtInitial.Text = ""
        txtPreviousName.Text = ""
        txtIDCODE.Text = ""
        cmbCardType.SelectedValue = -1
        txtCardSerialNo.Text = ""
        txtCardNumber.Text = ""
        txtPhone.Text = ""
        txtEmail.Text = ""

    End Sub
    ''' <summary>
    ''' Returns False, with a message in mesaj, for an empty code, a code that is not 13 characters
    ''' long, a non-digit character, a wrong control digit, a month outside 1..12, a day outside
    ''' 1..31, or a county code outside 1..47, 51, 52 and 99. Several problems can be appended to
    ''' mesaj in one call.
    ''' </summary>
    Private Function VerifyCNP(ByRef mesaj As String) As Boolean
        Dim cnp As String
        Dim i As Integer
        Dim cifre(12) As String
        Dim zi As String
        Dim luna As String
        Dim judet As String
        Dim rest As Double
        Dim res As Boolean = True
        mesaj = ""
        If Len(txtIDCODE.Text) = 0 Then
            res = False
            mesaj = " CNP-ul nu a fost completat."
            Return res
        Else
            cnp = txtIDCODE.Text
            cnp = Trim(cnp)

            ' The length is checked on the trimmed text, so surrounding spaces do not count toward
            ' the 13.
            If Len(cnp) <> 13 Then
                mesaj = " CNP-ul trebuie sa aiba 13 cifre."
                res = False
                Return res
            End If

            ' se identifica luna ( pozitia 4 si 5 )
            luna = Mid(cnp, 4, 2)
            ' se identifica ziua ( pozitia 6 si 7 )
            zi = Mid(cnp, 6, 2)
            ' se identifica judetul ( pozitia 8 si 9 )
            judet = Mid(cnp, 8, 2)
            ' Each character must be an ASCII digit (48..57) before it is stored. This runs before
            ' any numeric conversion, so CDbl and the comparisons below never see letters.
            i = 0
            Do
                If Asc(cnp.Chars(i)) < 48 Or Asc(cnp.Chars(i)) > 57 Then
                    mesaj = " Caractere nepermise in CNP."
                    res = False
                    Return res
                End If
                cifre(i) = Mid(cnp, i + 1, 1)
                i = i + 1
            Loop While i <= 12

            ' Control sum with weights 2,7,9,1,4,6,3,5,8,2,7,9 on the first 12 digits, then
            ' reduced modulo 11. Example: digits 123456789012 give 2+14+27+4+20+36+21+40+72+0+7+18
            ' = 261, and 261 - 23*11 = 8, so the 13th digit must be 8.
            rest = CDbl(cifre(0)) * 2 + CDbl(cifre(1)) * 7 + CDbl(cifre(2)) * 9 + CDbl(cifre(3)) * 1
            rest = rest + CDbl(cifre(4)) * 4 + CDbl(cifre(5)) * 6 + CDbl(cifre(6)) * 3 + CDbl(cifre(7)) * 5
            rest = rest + CDbl(cifre(8)) * 8 + CDbl(cifre(9)) * 2 + CDbl(cifre(10)) * 7 + CDbl(cifre(11)) * 9
            rest = rest - (Int(rest / 11) * 11)

            ' A remainder of 10 is accepted only with control digit 1; otherwise the remainder
            ' itself must equal the 13th digit.
            If (rest = 10 And CDbl(cifre(12)) = 1) Or (rest < 10 And CStr(rest) = cifre(12)) Then
                mesaj = mesaj & " CNP-ul este valid."
            Else
                mesaj = mesaj & " CNP-ul nu este valid."
                res = False
                mesaj = mesaj & " Cifra de control incorecta."
                res = False
            End If

            ' luna and zi are strings compared with numbers, so they are converted to numbers
            ' here; "00" and "13" both fail. If the checksum passed, its valid message is replaced
            ' so the text never says both valid and invalid.
            If luna > 12 Or luna < 1 Then
                If mesaj = " CNP-ul este valid." Then
                    mesaj = " CNP-ul nu este valid."
                    res = False
                End If
                mesaj = mesaj & " Luna este incorecta."
                res = False
            End If

            If zi > 31 Or zi < 1 Then
                If mesaj = " CNP-ul este valid." Then
                    mesaj = " CNP-ul nu este valid."
                    res = False
                End If
                mesaj = mesaj & " Ziua este incorecta."
                res = False
            End If

            ' Accepted county codes are 01 to 47, plus 51, 52 and 99.
            If judet < 1 Then
                mesaj = mesaj & " Codul judetului este incorect."
                res = False
            End If

            If judet > 47 Then
                If Not (judet = 51 Or judet = 52 Or judet = 99) Then
                    mesaj = mesaj & " Codul judetului este incorect."
                    res = False
                End If
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Accepts 2 to 10 characters and treats the last one as the control digit. The rest is
    ''' left-padded with zeros to nine digits, which are weighted 7,5,3,2,1,7,5,3,2. The sum times
    ''' 10, taken modulo 11 and then modulo 10, must equal the control digit. mesaj is set only on
    ''' failure.
    ''' </summary>
    Private Function VerifyCUI(ByRef mesaj As String) As Boolean


        Dim result As Boolean = True
        Dim rest As Integer
        Dim cifraCalculata As Integer
        Dim k As Integer
        Dim cuiCompletat As String
        Dim cui As String
        Dim cifraControl As String
        Dim nrZerouri As Integer
        Dim lencui As Integer
        Dim sumacui As Integer
        If txtIDCODE.Text.Length < 2 Or txtIDCODE.Text.Length > 10 Then
            mesaj = "Numarul de cifre al codului CUI trebuie sa fie intre 2 si 10"
            result = False
        Else
            lencui = (Len(txtIDCODE.Text))
            cifraControl = Mid(txtIDCODE.Text, lencui, 1)
            cui = Mid(txtIDCODE.Text, 1, lencui - 1)
            ' Example: "19" gives control digit 9 and "1" padded to "000000001". The sum is 1*2 =
            ' 2, then 20 mod 11 = 9 and 9 mod 10 = 9, so "19" is valid while "18" is rejected.
            nrZerouri = 10 - lencui
            cuiCompletat = ""
            For k = 1 To nrZerouri
                cuiCompletat = cuiCompletat & "0"
            Next
            cuiCompletat = cuiCompletat & cui
            sumacui = Int(Mid(cuiCompletat, 1, 1)) * 7 + Int(Mid(cuiCompletat, 2, 1)) * 5 + Int(Mid(cuiCompletat, 3, 1)) * 3 + Int(Mid(cuiCompletat, 4, 1)) * 2 + Int(Mid(cuiCompletat, 5, 1)) * 1 + Int(Mid(cuiCompletat, 6, 1)) * 7 + Int(Mid(cuiCompletat, 7, 1)) * 5 + Int(Mid(cuiCompletat, 8, 1)) * 3 + Int(Mid(cuiCompletat, 9, 1)) * 2
            sumacui = sumacui * 10
            rest = sumacui Mod 11
            ' A remainder of 10 becomes control digit 0.
            cifraCalculata = rest Mod 10
            If cifraCalculata = Int(cifraControl) Then
                result = True
            Else
                mesaj = "CUI-ul nu este valid"
                result = False
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' An existing address row is passed to frmAdresa and edited in place, so nothing is added to
    ''' the table. For a person without an address, the dialog builds a new row, which is added to
    ''' the Address table and linked through ADDRESSID only when the dialog returns OK.
    ''' </summary>
    Private Sub cmdAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddress.Click
        Dim formAdresa As New frmAdresa
        formAdresa.setAdrPersoana = True
        If Not _currentperson.IsADDRESSIDNull Then
            formAdresa._currentaddress = DirectCast(_cpfile.Address.Select("ADDRESSID=" & _currentperson.ADDRESSID)(0), CPXML.AddressRow)
            formAdresa.ShowDialog(Me)
        Else
            'Create new address

            formAdresa._currentaddress = Nothing
            formAdresa.ShowDialog(Me)
            If formAdresa.DialogResult = Windows.Forms.DialogResult.OK Then
                _cpfile.Address.AddAddressRow(formAdresa._currentaddress)
                _currentperson.ADDRESSID = formAdresa._currentaddress.ADDRESSID
            End If
        End If
        ' The shown address text is refreshed only after OK; cancelling leaves the previous text.
        If formAdresa.DialogResult = Windows.Forms.DialogResult.OK Then
            txtComposedAddress.Text = frmMain.ShowAddress(formAdresa._currentaddress)

        End If

    End Sub



    ''' <summary>
    ''' Delete clears the card type, as the tooltip from PopulateDictionaries tells the user. This
    ''' lets the whole card be removed for the all-or-nothing check.
    ''' </summary>
    Private Sub cmbCardType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCardType.KeyDown
        If e.KeyData = Keys.Delete Then
            cmbCardType.SelectedIndex = -1
        End If
    End Sub

    Private Sub txtCardSerialNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCardSerialNo.TextChanged

    End Sub

    ''' <summary>
    ''' Sets length limits by card type: PASS allows 5 serial and 12 number characters, any other
    ''' type 2 and 6. MaxLength does not shorten text already entered, so the shorter limits also
    ''' cut the current text with Left.
    ''' </summary>
    Private Sub cmbCardType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCardType.SelectedIndexChanged
        If cmbCardType.SelectedIndex <> -1 Then
            If cmbCardType.SelectedValue.ToString = "PASS" Then
                txtCardSerialNo.MaxLength = 5
                txtCardNumber.MaxLength = 12
            Else
                txtCardSerialNo.MaxLength = 2
                txtCardSerialNo.Text = Microsoft.VisualBasic.Left(txtCardSerialNo.Text, 2)
                txtCardNumber.MaxLength = 6
                txtCardNumber.Text = Microsoft.VisualBasic.Left(txtCardNumber.Text, 6)

            End If
        End If
    End Sub

    Private Sub grpPersonType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPersonType.Enter

    End Sub

    ''' <summary>
    ''' Keeps the CNP box in step with citizenship for a natural person, using the same rule as
    ''' rdPhysicalPerson_Click. For a legal entity, the CUI box stays enabled whatever the country.
    ''' </summary>
    Private Sub cmbCitizenShip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCitizenShip.SelectedIndexChanged
        If rdPhysicalPerson.Checked Then
            If (Not TypeOf (cmbCitizenShip.SelectedValue) Is DataRowView) And cmbCitizenShip.SelectedIndex <> -1 Then
                If Not cmbCitizenShip.SelectedValue.ToString = "RO" Then
                    lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Regular)
                    txtIDCODE.Enabled = False
                    txtIDCODE.Text = ""
                Else
                    lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Bold)
                    txtIDCODE.Enabled = True
                End If

            End If
        ElseIf rdJuridicalPerson.Checked Then
            txtIDCODE.Enabled = True
            lblCNP.Font = New System.Drawing.Font(lblCNP.Font, FontStyle.Bold)
        End If

    End Sub

    Private Sub rdStatulRoman_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdStatulRoman.CheckedChanged

    End Sub

    Private Sub testalfanumeric(ByVal textperson As String)
        booInputIncorect = False

    End Sub
End Class
