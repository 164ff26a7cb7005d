' Edits a single CPXML.IURow that belongs to the building in currentBuildingID. frmApartament_Load
' binds the quota-type combo, then either creates a fresh row or fills the controls from the row
' the caller supplied and switches to editing mode. Paired KeyDown and KeyPress handlers share
' booInputIncorect to filter typed characters, and the LostFocus and combo handlers keep the two
' quota boxes consistent while the user types. cmdOk_Click runs SaveIndUnit, which checks the
' fields against the other rows of the same building and writes into currentIndunit only when
' every check passes; otherwise it keeps the dialog open. The origin text is a '~'-separated list:
' btnAdauga_Click grows it, Button1_Click trims it, and chkTipOperatie chooses between one origin
' and several.
Imports GenerareCP.CPXML
Public Class frmApartament

#Region "Variables"
    ''' <summary>
    ''' Cleared and then set by a KeyDown handler, and consumed by the following KeyPress, which
    ''' swallows the character. Only KeyPress can cancel a typed character through Handled.
    ''' </summary>
    Dim booInputIncorect As Boolean = False

    ''' <summary>
    ''' The row being edited or created. Load reads it, so a caller editing an existing row must
    ''' assign it before the form loads. When it is Nothing, Load creates a new row and the form
    ''' works in add mode.
    ''' </summary>
    Public currentIndunit As CPXML.IURow
    ''' <summary>
    ''' Building id used in every Select filter of this form and copied into BUILDINGID on save. It
    ''' limits the duplicate, section and origin checks to the rows of that building.
    ''' </summary>
    Public currentBuildingID As Integer

    Dim intAdresaCladire As Integer = 0
    ''' <summary>
    ''' True when Load received an existing row. SaveIndUnit then leaves that row out of the
    ''' duplicate check and keeps its IDENTIFIER instead of assigning a new one.
    ''' </summary>
    Dim booEditare As Boolean = False

#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Property Procedures"
    ''' <summary>
    ''' Validates every field and shows one message box per problem. Only after all checks does it
    ''' copy the controls into currentIndunit, returning True on success. The checks keep running
    ''' after a failure, so the user sees every problem at once. An exception is reported in the
    ''' Catch, and the function then ends without a Return, which gives False, so cmdOk_Click keeps
    ''' the form open.
    ''' </summary>
    Private Function SaveIndUnit(ByVal editing As Boolean) As Boolean
        Try
            Dim booSucces As Boolean = True
            My.Application.ChangeCulture("en-US")
            Dim strFilter As String = "BUILDINGID"

            If booEditare Then
                ' When editing, the row itself is excluded by IUID so it is not reported as its
                ' own duplicate. For example, building 5 and row 12 give 'BUILDINGID=5 AND NOT
                ' IUID=12'.
                strFilter &= "=" & currentBuildingID & " AND NOT IUID=" & currentIndunit.IUID

            Else

                strFilter &= "=" & currentBuildingID

            End If

            Dim row As CPXML.IURow
            For Each row In _cpfile.IU.Select(strFilter)

                ' Entry and apartment number together must be unique within the building. They are
                ' compared after trimming and upper-casing, so 'a ' and 'A' count as the same. The
                ' first clash stops the loop.
                If Trim(UCase(row.ENTRY)) = _
                   Trim(UCase(txtEntry.Text)) And _
                   Trim(UCase(row.APNO)) = _
                   Trim(UCase(txtApNo.Text)) Then

                    MsgBox("Ati mai introdus o unitate individuala cu acest numar pentru constructia selectata", MsgBoxStyle.Information, "Input incoret")
                    booSucces = False
                    Exit For
                End If

            Next


            ' Keeps one section value across the building. When a section is typed, any row with a
            ' different non-blank section stops the save, and rows whose section is blank or null
            ' take the typed value. These row updates happen here, before the remaining checks, so
            ' they stay even if a later check refuses the save. When the typed section is empty,
            ' the loop changes nothing.
            For Each row In _cpfile.IU.Select("BUILDINGID=" & currentBuildingID)

                If Not (row.IsSECTIONNull) And Not (Trim(Me.txtSection.Text) = "") Then
                    If Not (Trim(row.SECTION) = "") And _
                       Not (Trim(UCase(row.SECTION)) = Trim(UCase(txtSection.Text))) Then

                        MsgBox("Unitatile individuale pentru o constructie trebuie sa aiba acelasi tronson", MsgBoxStyle.Information, "Input incorect")
                        booSucces = False
                        Exit For

                    ElseIf Trim(row.SECTION) = "" Then
                        row.SECTION = Trim(Me.txtSection.Text)
                    End If

                ElseIf row.IsSECTIONNull And Not (Trim(Me.txtSection.Text) = "") Then
                    row.SECTION = Trim(Me.txtSection.Text)
                End If
            Next

            ' An empty area box passes this check; only a non-empty value must be numeric.
            ' Emptiness of both areas is checked separately below.
            If Not (Trim(txtSupMasurataSol.Text) = "") And Not (IsNumeric(txtSupMasurataSol.Text)) Then
                MsgBox("Valoarea introdusa pentru suprafata la sol nu este valida", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False
            End If

            If Not (Trim(txtSupUtila.Text) = "") And Not (IsNumeric(txtSupUtila.Text)) Then
                MsgBox("Valoarea introdusa pentru suprafata utila nu este valida", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False

            Else
                ' Counts the characters after the last '.' to allow at most two decimals. '12.345'
                ' has its point at index 2 and length 6, giving 6 - 2 - 1 = 3, which is rejected;
                ' '12.34' gives 2 and passes. Text without '.' gives -1 and is accepted.
                Dim intIndexOfPointSep As Integer, strTextSupUtila As String = txtSupUtila.Text
                intIndexOfPointSep = strTextSupUtila.LastIndexOf(".")
                If intIndexOfPointSep <> -1 AndAlso _
                    strTextSupUtila.Length - intIndexOfPointSep - 1 > 2 Then
                    MsgBox("Numarul maxim de zecimale permise pentru suprafata utila este 2.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                    booSucces = False
                End If
            End If

            If Trim(txtApNo.Text) = "" Then
                MsgBox("Nu ati introdus numar apartament", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False
            End If


            ' At least one of the two areas is required. The other may stay empty and is then
            ' stored as null.
            If Trim(txtSupMasurataSol.Text) = "" And Trim(txtSupUtila.Text) = "" Then
                MsgBox("Nu ati introdus nici suprafata construita nici suprafata utila pentru unitatea individuala", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False
            End If

            ' When both areas are given and the useful area is not smaller than the measured one,
            ' the user is asked. Yes blocks the save so the values can be changed; No keeps the
            ' values and lets the save continue.
            If Not (txtSupMasurataSol.Text = "") And Not (txtSupUtila.Text = "") Then
                If (Convert.ToDouble(txtSupUtila.Text) >= Convert.ToDouble(txtSupMasurataSol.Text)) Then
                    If MsgBox("Suprafata utila este mai mare sau egala cu suprafata la sol." & vbCrLf & _
                           "Modificati ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Eroare") = MsgBoxResult.Yes Then
                        booSucces = False
                    End If
                End If

            End If

            ' A chosen quota type needs at least one quota value. The alternative is to clear the
            ' type with the Delete key in the combo.
            If (cboCotaPartiComune.SelectedIndex > -1) _
                    AndAlso (Me.txtCotaTerenIndiviza.Text.Trim.Length = 0) _
                    AndAlso (Me.txtCotaPartiComune.Text.Trim.Length = 0) Then
                MsgBox("Completati cel putin o cota indiviza/parti comune sau stergeti tipul de cota selectat.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False
            End If

            ' A quota must be a fraction with exactly one '/' and numeric parts. Splitting on '/'
            ' gives one part when the slash is missing and more than two parts when several
            ' slashes are typed.
            If Me.txtCotaTerenIndiviza.Text.Trim.Length <> 0 Then
                If txtCotaTerenIndiviza.Text.Split("/"c).Length = 1 Then
                    MsgBox("Cota de teren indiviza trebuie sa contina cel putin un caracter '/'.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf txtCotaTerenIndiviza.Text.Split("/"c).Length > 2 Then
                    MsgBox("Cota de teren indiviza trebuie sa contina un singur caracter '/'.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaTerenIndiviza.Text.Split("/"c)(0)) Then
                    MsgBox("Numaratorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaTerenIndiviza.Text.Split("/"c)(1)) Then
                    MsgBox("Numitorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                Else
                    Dim arrCota() As String = txtCotaTerenIndiviza.Text.Split("/"c)
                    ' If either part has a fractional value, both parts are scaled to whole
                    ' numbers. The subtraction compares each value with CInt, which rounds, so any
                    ' non-integer differs; '3.0' equals 3 and is left as typed.
                    If arrCota(0) - CInt(arrCota(0)) <> 0 Or _
                        arrCota(1) - CInt(arrCota(1)) <> 0 Then
                        Dim countDecim1 As Integer = 0, countDecim2 As Integer = 0
                        If InStr(arrCota(0), ".") > 0 Then
                            ' InStr is 1-based, so the length minus the position of '.' is the
                            ' number of decimals. '1.5' has length 3 and '.' at position 2, giving
                            ' 1.
                            countDecim1 = arrCota(0).Length - InStr(arrCota(0), ".")
                        End If
                        If InStr(arrCota(1), ".") > 0 Then
                            countDecim2 = arrCota(1).Length - InStr(arrCota(1), ".")
                        End If
                        ' Both parts are multiplied by 10 raised to the larger decimal count, so
                        ' '1.5/10' becomes '15/100' and '0.25/1.5' becomes '25/150'. The text box
                        ' is rewritten and a notice is shown, but booSucces is not cleared, so the
                        ' save goes on with the corrected text.
                        If countDecim1 > 0 Or countDecim2 > 0 Then
                            MsgBox("Cota de teren indiviza introdusa de dvs a fost corectata " & _
                                "sub forma: " & arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                                "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2)), _
                                MsgBoxStyle.Information, Me.Text)
                            txtCotaTerenIndiviza.Text = arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                                "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2))
                        End If
                    End If
                End If
            End If


            ' Applies the same rules and rewriting as the land quota above to the common-parts
            ' quota.
            If Me.txtCotaPartiComune.Text.Trim.Length <> 0 Then
                If txtCotaPartiComune.Text.Split("/"c).Length = 1 Then
                    MsgBox("Cota parti comune trebuie sa contina cel putin un caracter '/'.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf txtCotaPartiComune.Text.Split("/"c).Length > 2 Then
                    MsgBox("Cota parti comune trebuie sa contina un singur caracter '/'.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaPartiComune.Text.Split("/"c)(0)) Then
                    MsgBox("Numaratorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaPartiComune.Text.Split("/"c)(1)) Then
                    MsgBox("Numitorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
                    booSucces = False
                Else
                    Dim arrCota() As String = txtCotaPartiComune.Text.Split("/"c)
                    If arrCota(0) - CInt(arrCota(0)) <> 0 Or _
                        arrCota(1) - CInt(arrCota(1)) <> 0 Then
                        Dim countDecim1 As Integer = 0, countDecim2 As Integer = 0
                        If InStr(arrCota(0), ".") > 0 Then
                            countDecim1 = arrCota(0).Length - InStr(arrCota(0), ".")
                        End If
                        If InStr(arrCota(1), ".") > 0 Then
                            countDecim2 = arrCota(1).Length - InStr(arrCota(1), ".")
                        End If
                        If countDecim1 > 0 Or countDecim2 > 0 Then
                            MsgBox("Cota parti comune introdusa de dvs a fost corectata " & _
                                "sub forma: " & arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                                "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2)), _
                                MsgBoxStyle.Information, Me.Text)
                            txtCotaPartiComune.Text = arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                                "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2))
                        End If
                    End If
                End If
            End If

            ' Notes are required for every row.
            If Trim(txtNotes.Text) = "" Then
                MsgBox("Nu ati introdus mentiuni/detalii privind unitatea individuala.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Eroare")
                booSucces = False
            End If

            ' Nothing is written to currentIndunit when any check failed.
            If Not booSucces Then
                Return False
            End If

            With currentIndunit
                .BUILDINGID = currentBuildingID

                If Not (booEditare) Then
                    If _cpfile.IU.Rows.Count > 0 Then
                        ' A new row takes the IDENTIFIER of the table's last row by position plus
                        ' one, so 7 gives 8, or 1 for an empty table. Edited rows keep their
                        ' IDENTIFIER.
                        .IDENTIFIER = _cpfile.IU.Rows(_cpfile.IU.Rows.Count - 1)("IDENTIFIER") + 1
                    Else
                        .IDENTIFIER = 1
                    End If

                End If


                .TOPONO = Trim(txtTopoNo.Text)
                .SECTION = Trim(txtSection.Text)
                .ENTRY = Trim(txtEntry.Text)
                .FLOOR = Trim(txtFloor.Text)
                .APNO = Trim(txtApNo.Text)
                ' An empty area box is stored as null rather than zero, and PopulateControls later
                ' shows a null as a blank box.
                If Not (Trim(txtSupMasurataSol.Text) = "") Then
                    .MEASUREDAREA = CDbl(txtSupMasurataSol.Text)
                Else
                    .SetMEASUREDAREANull()
                End If

                If Not (Trim(txtSupUtila.Text) = "") Then
                    .TOTALAREA = CDbl(txtSupUtila.Text)
                Else
                    .SetTOTALAREANull()
                End If


                ' Both quotas share the single type chosen in the combo, converted to its code by
                ' getDivisionType. A quota is stored only when a type is selected and its text is
                ' non-empty; otherwise its value and type are both set to null together.
                If (cboCotaPartiComune.SelectedIndex > -1) _
                    AndAlso Not (Trim(txtCotaTerenIndiviza.Text) = "") Then
                    .LANDINDIVISIONAREA = Trim(txtCotaTerenIndiviza.Text)
                    .LANDDIVISIONTYPE = getDivisionType(cboCotaPartiComune.SelectedValue.ToString)
                Else
                    .SetLANDINDIVISIONAREANull()
                    .SetLANDDIVISIONTYPENull()
                End If
                If (cboCotaPartiComune.SelectedIndex > -1) _
                    AndAlso Not (Trim(txtCotaPartiComune.Text) = "") Then
                    .COMMONPARTSAREA = Trim(txtCotaPartiComune.Text)
                    .COMMONPARTSTYPE = getDivisionType(cboCotaPartiComune.SelectedValue.ToString)
                Else
                    .SetCOMMONPARTSAREANull()
                    .SetCOMMONPARTSTYPENull()
                End If
                .NOTES = Trim(txtNotes.Text)
                ' OLDIU keeps the origin text as shown, with several origins separated by '~'.
                .OLDIU = Trim(txtProvenienta.Text)
            End With
            Return booSucces
        Catch ex As Exception
            ' Reports the error with its number as the title; the function then returns False.
            MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
            Err.Clear()
        End Try

    End Function

    ''' <summary>
    ''' Maps a stored quota code to its display label, the reverse of getDivisionType. Any other
    ''' value is returned unchanged.
    ''' </summary>
    Private Function setDivisionType(ByVal valoarecbo As String)
        Select Case valoarecbo
            Case "ABSOLUTE_QUOTA"
                Return "MP"
            Case "PERCENTAGE_QUOTA"
                Return "PROCENTUAL"
            Case "FRACTION_QUOTA"
                Return "FRACTIONAR"
        End Select
        Return valoarecbo
    End Function

    ''' <summary>
    ''' Maps a combo value to the stored quota code. Any other value is returned unchanged.
    ''' </summary>
    Private Function getDivisionType(ByVal valoarecbo As String)
        Select Case valoarecbo
            Case "MP"
                Return "ABSOLUTE_QUOTA"
            Case "PROCENTUAL"
                Return "PERCENTAGE_QUOTA"
            Case "FRACTIONAR"
                Return "FRACTION_QUOTA"
        End Select
        Return valoarecbo
    End Function


#End Region

#Region "Events"

    ''' <summary>
    ''' Accepts unshifted digits from the top row or the numeric keypad, plus Delete, Backspace,
    ''' period and comma. Any other key sets booInputIncorect so the next KeyPress drops the
    ''' character. This handler does not clear the flag first, so the flag stays set until a
    ''' KeyPress consumes it.
    ''' </summary>
    Private Sub txtLandIndivisionArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Const dCOMA = Keys.Oemcomma
        Const dPERIOD = Keys.OemPeriod


        If Not (((e.KeyCode >= Keys.D0) And (e.Shift = False) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.Shift = False) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Or _
                (e.KeyCode = dPERIOD) Or (e.KeyCode = dCOMA)) Then
            Me.booInputIncorect = True
        End If

    End Sub

    ''' <summary>
    ''' Drops the character flagged by the preceding KeyDown and clears the flag so the next key
    ''' starts fresh.
    ''' </summary>
    Private Sub txtLandIndivisionArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Me.booInputIncorect Then
            e.Handled = True
            Me.booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter as txtLandIndivisionArea_KeyDown.
    ''' </summary>
    Private Sub txtCommonPartsArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Const dCOMA = Keys.Oemcomma
        Const dPERIOD = Keys.OemPeriod


        If Not (((e.KeyCode >= Keys.D0) And (e.Shift = False) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.Shift = False) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Or _
                (e.KeyCode = dPERIOD) Or (e.KeyCode = dCOMA)) Then
            Me.booInputIncorect = True
        End If

    End Sub

    ''' <summary>
    ''' Consumes the flag the same way as txtLandIndivisionArea_KeyPress.
    ''' </summary>
    Private Sub txtCommonPartsArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.booInputIncorect Then
            e.Handled = True
            Me.booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Copies every non-null field of currentIndunit into its control; a null field leaves its
    ''' control as it is. It needs the combo already bound by Load, since it picks the quota type by
    ''' SelectedValue or by text.
    ''' </summary>
    Private Sub PopulateControls()
        Try
            With currentIndunit
                If Not (.IsTOPONONull) Then
                    txtTopoNo.Text = .TOPONO
                End If
                If Not (.IsSECTIONNull) Then
                    txtSection.Text = .SECTION
                End If
                If Not (.IsENTRYNull) Then
                    txtEntry.Text = .ENTRY
                End If
                If Not (.IsFLOORNull) Then
                    txtFloor.Text = .FLOOR
                End If


                If Not (.IsAPNONull) Then
                    txtApNo.Text = .APNO
                End If

                If Not (.IsLANDINDIVISIONAREANull) Then
                    ' When Load never set ValueMember, the combo is matched by text, using the
                    ' label from setDivisionType. Otherwise the stored code selects the item by
                    ' value.
                    If Me.cboCotaPartiComune.ValueMember = "" Then
                        Me.cboCotaPartiComune.Text = setDivisionType(.LANDDIVISIONTYPE)
                    Else
                        cboCotaPartiComune.SelectedValue = .LANDDIVISIONTYPE
                    End If

                    txtCotaTerenIndiviza.Text = .LANDINDIVISIONAREA
                End If

                ' Both quotas share one combo, so when both are filled, the common-parts type set
                ' here replaces the land type set above.
                If Not (.IsCOMMONPARTSAREANull) Then
                    If Me.cboCotaPartiComune.ValueMember = "" Then
                        Me.cboCotaPartiComune.Text = setDivisionType(.COMMONPARTSTYPE)
                    Else
                        cboCotaPartiComune.SelectedValue = .COMMONPARTSTYPE
                    End If

                    txtCotaPartiComune.Text = .COMMONPARTSAREA
                End If

                ' With no quota stored, the combo is cleared and both boxes are disabled
                ' explicitly, because cboCotaPartiComune_SelectedIndexChanged only ever enables
                ' them.
                If .IsLANDINDIVISIONAREANull AndAlso _
                    .IsCOMMONPARTSAREANull Then
                    Me.cboCotaPartiComune.SelectedIndex = -1
                    Me.txtCotaPartiComune.Enabled = False
                    Me.txtCotaTerenIndiviza.Enabled = False
                End If

                If Not (.IsMEASUREDAREANull) Then
                    txtSupMasurataSol.Text = .MEASUREDAREA
                End If
                If Not (.IsTOTALAREANull) Then
                    ' Shows the useful area with exactly two decimals, for example 45.5 as
                    ' '45.50', matching the two-decimal limit in SaveIndUnit.
                    txtSupUtila.Text = Format(.TOTALAREA, "#####.00")
                End If


                If Not (.IsNOTESNull) Then
                    txtNotes.Text = .NOTES
                End If
                If Not (.IsOLDIUNull) Then
                    txtProvenienta.Text = .OLDIU
                    ' An origin without '~' is a single origin, so the multi-origin checkbox is
                    ' unchecked. With several origins the checkbox is left as it is.
                    If Split(.OLDIU, "~").Length = 1 Then
                        Me.chkTipOperatie.CheckState = CheckState.Unchecked
                    End If
                End If

            End With
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form before it shows: binds the quota types, sets the tooltip, limits the
    ''' origin group to one operation type and chooses add or edit mode.
    ''' </summary>
    Private Sub frmApartament_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binds a copy of the dictionary table, so the row filter set on the copy's default view
        ' does not touch the view of the original table.
        Dim CotaTable As DataTable = _nomenclator.Tables("Dictionary").Copy
        CotaTable.DefaultView.RowFilter = "DICTIONARYCODE= 'QUOTA_TYPE'"
        Dim BoxesTooltip As New ToolTip

        BoxesTooltip.ToolTipTitle = Me.Text
        BoxesTooltip.ToolTipIcon = ToolTipIcon.Info

        ' When the dictionary offers quota types, codes become the values and names the displayed
        ' text. Binding selects the first item, so the selection is reset to none and both quota
        ' boxes stay disabled until the user picks a type.
        If Not (CotaTable.DefaultView.Count = 0) Then
            Me.cboCotaPartiComune.ValueMember = "DICTIONARYITEMCODE"
            Me.cboCotaPartiComune.DisplayMember = "DICTIONARYITEMNAME"
            Me.cboCotaPartiComune.DataSource = CotaTable
            Me.cboCotaPartiComune.SelectedIndex = -1
            Me.txtCotaPartiComune.Enabled = False
            Me.txtCotaTerenIndiviza.Enabled = False
        Else
            ' Without dictionary entries, a one-item list is bound instead. ValueMember stays
            ' empty, and PopulateControls uses that to match the combo by text.
            Dim listaTranslate As New List(Of NameValue)

            listaTranslate.Add(New NameValue("FRACTIONAR", "FRACTION_QUOTA"))

            cboCotaPartiComune.DataSource = listaTranslate
            cboCotaPartiComune.SelectedIndex = -1

            txtCotaPartiComune.Enabled = False
            txtCotaTerenIndiviza.Enabled = False
        End If

        BoxesTooltip.SetToolTip(cboCotaPartiComune, "Apasati tasta DELETE pentru a sterge valoarea selectata.")

        ' The controls in GroupBox1 stay usable only when the main form's operation type is
        ' DISMEMBER_AMALGAMATION_UI.
        If Not (frmMain.cmbOperationType.SelectedValue = "DISMEMBER_AMALGAMATION_UI") Then
            Me.GroupBox1.Enabled = False
        End If

        ' A missing row means add mode with a new row from the table. A supplied row is shown in
        ' the controls and marks editing mode, which SaveIndUnit reads.
        If currentIndunit Is Nothing Then
            currentIndunit = _cpfile.IU.NewIURow
        Else
            Me.PopulateControls()
            Me.booEditare = True
        End If

    End Sub

    ''' <summary>
    ''' The form closes with DialogResult.OK only after a successful save; on failure it stays open
    ''' with the user's input.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Not (SaveIndUnit(Me.booEditare)) Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shares booInputIncorect with the KeyPress that follows. The flag is cleared first, then set
    ''' for any key outside the Keys.PrintScreen to Keys.D9 range, the numpad digits, Delete and
    ''' Backspace, or any key pressed with Shift. That range covers the top-row digits, and the
    ''' Shift rule excludes their symbols.
    ''' </summary>
    Private Sub txtProvenientaNoua_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProvenientaNoua.KeyDown
        booInputIncorect = False
        If Not (((e.KeyCode >= Keys.PrintScreen) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back)) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtProvenientaNoua_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProvenientaNoua.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same filter as the origin box plus the numpad Decimal and period keys. '/' is
    ''' rejected here and can only be let back in by the KeyPress handler.
    ''' </summary>
    Private Sub txtCotaPartiComune_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCotaPartiComune.KeyDown
        booInputIncorect = False
        If Not (((e.KeyCode >= Keys.PrintScreen) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Or _
                (e.KeyCode = Keys.Decimal) Or (e.KeyCode = Keys.OemPeriod)) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Refines the KeyDown decision using the actual character and the chosen quota type, then
    ''' drops the character when the flag is set.
    ''' </summary>
    Private Sub txtCotaPartiComune_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCotaPartiComune.KeyPress

        ' A single '/' is let back in when the text has none yet and the selected type is a
        ' fraction, so a fraction gets exactly one slash. With no selection the slash stays
        ' rejected.
        If Not (Me.cboCotaPartiComune.SelectedValue Is Nothing) AndAlso CStr(e.KeyChar) = "/" AndAlso _
            (InStr(Me.txtCotaPartiComune.Text, "/") = 0 And _
            ((UCase(Me.cboCotaPartiComune.SelectedValue.ToString) = "FRACTIONAR") Or _
            (UCase(Me.cboCotaPartiComune.SelectedValue.ToString) = "FRACTION_QUOTA"))) Then
            booInputIncorect = False
        End If

        ' For MP and PROCENTUAL only one decimal separator is allowed; for example, typing '.'
        ' into '12.5' is dropped.
        If CStr(e.KeyChar) = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator And _
            (Not (InStr(Me.txtCotaPartiComune.Text, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) = 0)) And _
            ((UCase(Me.cboCotaPartiComune.Text) = "MP") Or _
            (UCase(Me.cboCotaPartiComune.Text) = "PROCENTUAL")) Then
            booInputIncorect = True
        End If


        ' For fractions each side may hold one separator. When the text already splits into three
        ' pieces, as '1.5/2.5' does, a further separator is dropped.
        If CStr(e.KeyChar) = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator And _
            UBound(Split(Me.txtCotaPartiComune.Text, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) >= 2 And _
            (UCase(Me.cboCotaPartiComune.Text) = "FRACTIONAR") Then
            booInputIncorect = True
        End If

        ' A comma or period that is not the current culture's decimal separator is always dropped.
        ' Once SaveIndUnit has set en-US, that means every comma.
        If Me.booInputIncorect Or ((CStr(e.KeyChar) <> Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) _
                And ((CStr(e.KeyChar) = ",") Or (CStr(e.KeyChar) = "."))) Then
            e.Handled = True
            Me.booInputIncorect = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same key filter as txtCotaPartiComune_KeyDown.
    ''' </summary>
    Private Sub txtCotaTerenIndiviza_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCotaTerenIndiviza.KeyDown
        booInputIncorect = False
        If Not (((e.KeyCode >= Keys.PrintScreen) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Or _
                (e.KeyCode = Keys.Decimal) Or (e.KeyCode = Keys.OemPeriod)) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same character rules as txtCotaPartiComune_KeyPress to the land quota; both read
    ''' the type from the shared combo.
    ''' </summary>
    Private Sub txtCotaTerenIndiviza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCotaTerenIndiviza.KeyPress

        If Not (Me.cboCotaPartiComune.SelectedValue Is Nothing) AndAlso CStr(e.KeyChar) = "/" AndAlso _
            (InStr(Me.txtCotaTerenIndiviza.Text, "/") = 0 And _
            ((UCase(Me.cboCotaPartiComune.SelectedValue.ToString) = "FRACTIONAR") Or _
            (UCase(Me.cboCotaPartiComune.SelectedValue.ToString) = "FRACTION_QUOTA"))) Then
            booInputIncorect = False
        End If

        If CStr(e.KeyChar) = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator And _
            (Not (InStr(Me.txtCotaTerenIndiviza.Text, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) = 0)) And _
            ((UCase(Me.cboCotaPartiComune.Text) = "MP") Or _
            (UCase(Me.cboCotaPartiComune.Text) = "PROCENTUAL")) Then
            booInputIncorect = True
        End If


        If CStr(e.KeyChar) = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator And _
            UBound(Split(Me.txtCotaTerenIndiviza.Text, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)) >= 2 And _
            (UCase(Me.cboCotaPartiComune.Text) = "FRACTIONAR") Then
            booInputIncorect = True
        End If


        If Me.booInputIncorect Or ((CStr(e.KeyChar) <> Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) _
                And ((CStr(e.KeyChar) = ",") Or (CStr(e.KeyChar) = "."))) Then
            e.Handled = True
            Me.booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, Delete and Backspace. Unlike txtSupUtila_KeyDown, neither the Decimal
    ''' nor the period key passes, so only whole numbers can be typed into this box.
    ''' </summary>
    Private Sub txtSupMasurataSol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupMasurataSol.KeyDown
        booInputIncorect = False
        If Not (((e.KeyCode >= Keys.PrintScreen) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back)) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    ''' <summary>
    ''' Drops the character flagged by txtSupMasurataSol_KeyDown.
    ''' </summary>
    Private Sub txtSupMasurataSol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupMasurataSol.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits plus the Decimal and period keys. The two-decimal limit is checked in
    ''' SaveIndUnit, not here.
    ''' </summary>
    Private Sub txtSupUtila_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupUtila.KeyDown
        booInputIncorect = False
        If Not (((e.KeyCode >= Keys.PrintScreen) And (e.KeyCode <= Keys.D9)) Or _
                ((e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9)) Or _
                (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Or _
                (e.KeyCode = Keys.Decimal) Or (e.KeyCode = Keys.OemPeriod)) Or e.Shift Then
            booInputIncorect = True
        End If
    End Sub

    Private Sub txtSupUtila_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupUtila.KeyPress
        If booInputIncorect Then
            e.Handled = True
            booInputIncorect = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the value from txtProvenientaNoua to the origin text, refusing a value that already
    ''' appears as an origin elsewhere in the same building. Empty input does nothing.
    ''' </summary>
    Private Sub btnAdauga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdauga.Click
        If Trim(txtProvenientaNoua.Text) = "" Then
            Exit Sub
        End If
        Dim row As DataRow
        Dim oldiu As String = ""

        ' Multi-origin mode: the current origin text and every row's OLDIU for the building are
        ' joined with '~' into one list. The new value is appended with '~' only when it is not
        ' already in that list.
        If Me.chkTipOperatie.CheckState = CheckState.Checked Then
            If Not (Trim(Me.txtProvenienta.Text = "") = "") Then
                oldiu = txtProvenienta.Text
            End If
            For Each row In _cpfile.IU.Select("BUILDINGID=" & currentBuildingID)

                If Not IsDBNull(row("OLDIU")) Then
                    oldiu = oldiu & "~" & row("OLDIU")
                End If

            Next
            ' Array.IndexOf compares whole pieces, so with existing 'A~B' the value 'A' is refused
            ' while 'AB' is accepted. The leading '~' from joining only adds an empty piece.
            If Array.IndexOf(Split(oldiu, "~"), Trim(txtProvenientaNoua.Text)) = -1 Then


                If Not Me.txtProvenienta.Text = "" Then
                    txtProvenienta.Text &= "~" & txtProvenientaNoua.Text
                Else
                    txtProvenienta.Text = txtProvenientaNoua.Text
                End If

                txtProvenientaNoua.Text = ""

            Else
                MsgBox("Nu poate provine din aceasta unitate pentru ca mai apare intr-o operatie", MsgBoxStyle.Critical, "Eroare")
            End If
        ElseIf Me.chkTipOperatie.CheckState = CheckState.Unchecked Then
            ' Single-origin mode: only rows holding several '~'-separated origins are collected. A
            ' value used as the sole origin elsewhere may be reused, while one that is part of a
            ' multi-origin row is refused; row 'A~B' blocks 'A', but row 'C' does not block 'C'.
            ' An accepted value replaces the origin text.
            For Each row In _cpfile.IU.Select("BUILDINGID=" & currentBuildingID)
                If Not IsDBNull(row("OLDIU")) Then

                    If UBound(Split(row("OLDIU"), "~")) > 0 Then
                        oldiu = oldiu & "~" & row("OLDIU")
                    End If
                End If
            Next
            If Array.IndexOf(Split(oldiu, "~"), Trim(txtProvenientaNoua.Text)) = -1 Then
                txtProvenienta.Text = txtProvenientaNoua.Text
                txtProvenientaNoua.Text = ""
            Else
                MsgBox("Nu poate provine din aceasta unitate pentru ca mai apare intr-o operatie", MsgBoxStyle.Critical, "Eroare")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unchecking the box while the origin holds several values asks for confirmation. OK clears
    ''' the origin; Cancel sets the box back to checked.
    ''' </summary>
    Private Sub chkTipOperatie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipOperatie.Click
        If chkTipOperatie.CheckState = CheckState.Unchecked And _
            UBound(Split(txtProvenienta.Text, "~")) > 0 Then
            If MsgBox("Aveti provenienta completata pentru alipire." & _
                " Daca continuati aceasta provenienta va fi stersa", _
                MsgBoxStyle.OkCancel, "Confirmare") = MsgBoxResult.Ok Then
                txtProvenienta.Text = ""
            Else
                chkTipOperatie.CheckState = CheckState.Checked
            End If

        End If
    End Sub

    ''' <summary>
    ''' Delete clears the quota type and both quota values and disables their boxes, as the tooltip
    ''' set in Load tells the user.
    ''' </summary>
    Private Sub cboCotaPartiComune_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCotaPartiComune.KeyDown
        If e.KeyCode = Keys.Delete Then
            cboCotaPartiComune.SelectedIndex = -1
            txtCotaPartiComune.Text = ""
            txtCotaPartiComune.Enabled = False
            txtCotaTerenIndiviza.Text = ""
            txtCotaTerenIndiviza.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes the last '~'-separated origin. Text without '~' is cleared entirely. Otherwise
    ''' characters are cut from the end until the last one is '~', and then that '~' is removed too,
    ''' so 'A~BC' becomes 'A~B', then 'A~', and finally 'A'.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(txtProvenienta.Text) = "" Then
            Exit Sub
        End If
        If InStr(txtProvenienta.Text, "~") = 0 Then
            txtProvenienta.Text = ""
            Exit Sub
        End If
        ' GetChar is 1-based, so position Length is the last character. LSet to Length - 1 cuts
        ' that character off.
        Do While Not (GetChar(txtProvenienta.Text, txtProvenienta.Text.Length) = "~"c Or Trim(txtProvenienta.Text) = "")
            txtProvenienta.Text = LSet(txtProvenienta.Text, txtProvenienta.Text.Length - 1)
        Loop
        txtProvenienta.Text = LSet(txtProvenienta.Text, txtProvenienta.Text.Length - 1)
    End Sub

    ''' <summary>
    ''' Runs the same quota checks and decimal rewrite as SaveIndUnit as soon as the box loses
    ''' focus, but it only shows messages and never blocks. A corrected value such as '15/100' is
    ''' therefore already in place when the save runs.
    ''' </summary>
    Private Sub txtCotaTerenIndiviza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCotaTerenIndiviza.LostFocus
        If Me.txtCotaTerenIndiviza.Text.Trim.Length <> 0 Then
            If txtCotaTerenIndiviza.Text.Split("/"c).Length = 1 Then
                MsgBox("Cota de teren indiviza trebuie sa contina cel putin un caracter '/'.", MsgBoxStyle.Critical, Me.Text)
            ElseIf txtCotaTerenIndiviza.Text.Split("/"c).Length > 2 Then
                MsgBox("Cota de teren indiviza trebuie sa contina un singur caracter '/'.", MsgBoxStyle.Critical, Me.Text)
            ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaTerenIndiviza.Text.Split("/"c)(0)) Then
                MsgBox("Numaratorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
            ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaTerenIndiviza.Text.Split("/"c)(1)) Then
                MsgBox("Numitorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
            Else
                Dim arrCota() As String = txtCotaTerenIndiviza.Text.Split("/"c)
                If arrCota(0) - CInt(arrCota(0)) <> 0 Or _
                    arrCota(1) - CInt(arrCota(1)) <> 0 Then
                    Dim countDecim1 As Integer = 0, countDecim2 As Integer = 0
                    If InStr(arrCota(0), ".") > 0 Then
                        countDecim1 = arrCota(0).Length - InStr(arrCota(0), ".")
                    End If
                    If InStr(arrCota(1), ".") > 0 Then
                        countDecim2 = arrCota(1).Length - InStr(arrCota(1), ".")
                    End If
                    If countDecim1 > 0 Or countDecim2 > 0 Then
                        MsgBox("Cota de teren indiviza introdusa de dvs a fost corectata " & _
                            "sub forma: " & arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                            "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2)), _
                            MsgBoxStyle.Information, Me.Text)
                        txtCotaTerenIndiviza.Text = arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                            "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2))
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtCotaTerenIndiviza_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtCotaTerenIndiviza.MaskInputRejected

    End Sub

    ''' <summary>
    ''' Only enables the quota boxes; clearing the selection does not disable them here. That is why
    ''' Load, PopulateControls and the Delete key handler disable the boxes themselves.
    ''' </summary>
    Private Sub cboCotaPartiComune_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCotaPartiComune.SelectedIndexChanged
        If Not (Me.cboCotaPartiComune.SelectedIndex = -1) Then
            Me.txtCotaPartiComune.Enabled = True
            Me.txtCotaTerenIndiviza.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the same immediate checks and rewrite for the common-parts quota as
    ''' txtCotaTerenIndiviza_LostFocus does for the land quota.
    ''' </summary>
    Private Sub txtCotaPartiComune_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCotaPartiComune.LostFocus
        If Me.txtCotaPartiComune.Text.Trim.Length <> 0 Then
            If txtCotaPartiComune.Text.Split("/"c).Length = 1 Then
                MsgBox("Cota parti comune trebuie sa contina cel putin un caracter '/'.", MsgBoxStyle.Critical, Me.Text)
            ElseIf txtCotaPartiComune.Text.Split("/"c).Length > 2 Then
                MsgBox("Cota parti comune trebuie sa contina un singur caracter '/'.", MsgBoxStyle.Critical, Me.Text)
            ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaPartiComune.Text.Split("/"c)(0)) Then
                MsgBox("Numaratorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
            ElseIf Not Microsoft.VisualBasic.IsNumeric(txtCotaPartiComune.Text.Split("/"c)(1)) Then
                MsgBox("Numitorul nu este o valoare numerica.", MsgBoxStyle.Critical, Me.Text)
            Else
                Dim arrCota() As String = txtCotaPartiComune.Text.Split("/"c)
                If arrCota(0) - CInt(arrCota(0)) <> 0 Or _
                    arrCota(1) - CInt(arrCota(1)) <> 0 Then
                    Dim countDecim1 As Integer = 0, countDecim2 As Integer = 0
                    If InStr(arrCota(0), ".") > 0 Then
                        countDecim1 = arrCota(0).Length - InStr(arrCota(0), ".")
                    End If
                    If InStr(arrCota(1), ".") > 0 Then
                        countDecim2 = arrCota(1).Length - InStr(arrCota(1), ".")
                    End If
                    If countDecim1 > 0 Or countDecim2 > 0 Then
                        MsgBox("Cota parti comune introdusa de dvs a fost corectata " & _
                            "sub forma: " & arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                            "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2)), _
                            MsgBoxStyle.Information, Me.Text)
                        txtCotaPartiComune.Text = arrCota(0) * (10 ^ Math.Max(countDecim1, countDecim2)) & _
                            "/" & arrCota(1) * (10 ^ Math.Max(countDecim1, countDecim2))
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtCotaPartiComune_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtCotaPartiComune.MaskInputRejected

    End Sub
#End Region

End Class
