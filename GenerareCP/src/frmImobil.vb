' Form that edits one land (immovable) row of the CPXML dataset held in modMain._cpfile. On load
' it binds the type combo to a small table that maps "new" and "old" to True and False. It then
' either creates a fresh row through NewLandRow and flags _isnew, or copies an existing row's
' identifiers into the text boxes. OK runs SaveImmovable, which validates the input, checks the
' type against the operation chosen in frmMain, asks the owning frmMain through CheckbyOperation,
' and writes the values back to the row. For a new parcel under DISMEMBER it also copies the old
' parcel's address. Callers set _currentland before showing the form for editing, and the Owner
' must be a frmMain.
Imports System.Windows.Forms

Public Class frmImobil

    ''' <summary>
    ''' Backs esteEditare; the per-operation type check in SaveImmovable is enforced only while this
    ''' is True.
    ''' </summary>
    Dim booEditare As Boolean = False
    Public _currentland As CPXML.LandRow
    Public _isnew As Boolean = False

    Property esteEditare()
        Get
            Return booEditare
        End Get
        Set(ByVal value)
            booEditare = value
        End Set
    End Property

    Private Sub frmImobil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before PopulateControls, because setting SelectedValue there only finds a match
        ' once the DataSource is bound.
        PopulateDictionaries()
        If _currentland Is Nothing Then
            _currentland = GenerareCP.modMain._cpfile.Land.NewLandRow
            _isnew = True
        Else
            PopulateControls()
        End If
    End Sub

    Private Sub PopulateDictionaries()
        Dim dt As New System.Data.DataTable
        Dim dr As DataRow
        Dim col1 As New DataColumn("Tip", GetType(System.String))
        Dim col2 As New DataColumn("Valoare", GetType(System.Boolean))
        dt.Columns.Add(col1)
        dt.Columns.Add(col2)

        dr = dt.NewRow
        dr("Tip") = "Imobil nou"
        dr("Valoare") = True
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Tip") = "Imobil vechi"
        dr("Valoare") = False
        dt.Rows.Add(dr)

        Me.cmbImmovabletype.DisplayMember = "Tip"
        Me.cmbImmovabletype.ValueMember = "Valoare"
        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue yields the
        ' Boolean column: True means new, False means old.
        Me.cmbImmovabletype.DataSource = dt
        ' Starts with no type chosen; SaveImmovable treats index -1 as the missing selection.
        Me.cmbImmovabletype.SelectedIndex = -1

    End Sub

    Private Sub PopulateControls()
        If Not _currentland.IsTOPONONull Then txtTopoNo.Text = _currentland.TOPONO
        If Not _currentland.IsPAPERCADNONull Then txtCadastralNumber.Text = _currentland.PAPERCADNO
        If Not _currentland.IsPAPERLANDBOOKNONull Then txtLandbookNumber.Text = _currentland.PAPERLANDBOOKNO
        If Not IsNothing(_currentland.ISNEW) Then
            ' Assigning the Boolean selects the combo row whose Valoare matches, which also fires
            ' SelectedValueChanged and sets the text boxes' Enabled state.
            cmbImmovabletype.SelectedValue = _currentland.ISNEW
        Else
            cmbImmovabletype.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Returns True only after the row has been updated. Field validation only sets immovableOK, so
    ''' the flow and owner checks still run and may show their own messages before a False is
    ''' returned.
    ''' </summary>
    Function SaveImmovable() As Boolean
        Dim immovableOK As Boolean = True
        If cmbImmovabletype.SelectedIndex = -1 Then
            MsgBox("Selectati tipul imobilului.", MsgBoxStyle.Exclamation, "Validare Imobil")
            immovableOK = False
        ElseIf Trim(txtCadastralNumber.Text) = "" And cmbImmovabletype.SelectedValue = False And Trim(txtTopoNo.Text) = "" Then
            MsgBox("Completati numarul cadastral sau numarul topografic pentru imobilului vechi.", MsgBoxStyle.Exclamation, "Validare Imobil")
            immovableOK = False
        End If
        If Not verificaImobilFlux(cmbImmovabletype.SelectedValue) And esteEditare Then
            MsgBox("Pentru fluxul selectat nu se mai poate adauga un imobil cu tipul selectat." & vbCrLf & _
                   "Shimbati tipul imobilului.", MsgBoxStyle.Critical, "Input incorect")
            Return False
        End If

        If CType(Me.Owner, frmMain).CheckbyOperation(Me._isnew, Me.cmbImmovabletype.SelectedValue, False) Then
            ' A failed field validation is returned only here, after CheckbyOperation has passed.
            If immovableOK = False Then Return immovableOK
            Me._currentland.ISNEW = cmbImmovabletype.SelectedValue
            ' For a new immovable only ISNEW is stored; its identifier boxes are disabled, so
            ' their text is not written.
            If cmbImmovabletype.SelectedValue Then Return True
            Me._currentland.PAPERCADNO = Trim(txtCadastralNumber.Text)
            Me._currentland.TOPONO = Trim(txtTopoNo.Text)
            Me._currentland.PAPERLANDBOOKNO = Trim(txtLandbookNumber.Text)
        Else
            Return False
        End If
        Return True
    End Function

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Not Me.SaveImmovable() Then Exit Sub

        'special case for the Dismember operation
        If frmMain.cmbOperationType.SelectedValue = "DISMEMBER" Then
            ' A new parcel created by dismemberment takes over the address of the first old parcel
            ' that has one.
            If Me._currentland.ISNEW Then
                'search for the address of the old parcel
                For Each rowLand As DataRow In modMain._cpfile.Land.Rows
                    If Not rowLand("ISNEW") And Not CType(rowLand, CPXML.LandRow).IsADDRESSIDNull Then
                        Dim row As DataRow = modMain._cpfile.Address.NewAddressRow
                        ' Keeps the key given to the new row, because the ItemArray copy below
                        ' overwrites ADDRESSID with the source's value.
                        Dim id As Integer = row("ADDRESSID")
                        'copy values 
                        row.ItemArray = modMain._cpfile.Address.Select("ADDRESSID=" & rowLand("ADDRESSID"))(0).ItemArray
                        ' Restores the row's own key so that the copy does not duplicate the
                        ' source address ID.
                        row("ADDRESSID") = id
                        'add to the Address table
                        modMain._cpfile.Address.AddAddressRow(row)
                        Me._currentland.ADDRESSID = id
                        Exit For
                    End If
                Next
            End If
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmbImmovabletype_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImmovabletype.SelectedValueChanged
        If Not IsNothing(cmbImmovabletype.SelectedValue) Then
            ' New immovables have no paper identifiers, so the three boxes are locked. A Nothing
            ' value, as when no item is selected, leaves them as they were.
            If cmbImmovabletype.SelectedValue = True Then
                txtCadastralNumber.Enabled = False
                txtLandbookNumber.Enabled = False
                txtTopoNo.Enabled = False
            Else
                txtCadastralNumber.Enabled = True
                txtLandbookNumber.Enabled = True
                txtTopoNo.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns whether an immovable of type TipImobil (True means new) may be added under the
    ''' operation selected in frmMain; unlisted operations allow both types.
    ''' </summary>
    Private Function verificaImobilFlux(ByVal TipImobil As Boolean) As Boolean
        Dim OK As Boolean = True
        Select Case frmMain.cmbOperationType.SelectedValue

            Case "TECH_APPROVAL"
                If Not TipImobil Then OK = False

            Case "JUDICIAL_EXPERTISE"
                If Not TipImobil Then OK = False

            Case "FIRST_REGISTRATION"
                If Not TipImobil Then OK = False

            Case "FIRST_REGISTRATION_UI"
                If TipImobil Then OK = False

            Case "DISMEMBER"
                ' An old parcel is refused if another land row is already old, so DISMEMBER keeps
                ' one old source. For example, with one other row whose ISNEW is False, adding a
                ' second old one returns False.
                If Not TipImobil Then
                    Dim dr As DataRow
                    For Each dr In modMain._cpfile.Land.Select("NOT LANDID=" & frmMain.currentlandid)
                        If Not dr("ISNEW") Then
                            OK = False
                            ' Exit Select skips the OK = True reset below, so the False survives
                            ' to the Return.
                            Exit Select
                        End If
                    Next
                    OK = True
                Else
                    OK = True
                End If

            Case "AMALGAMATION"
                ' Mirrors DISMEMBER: any number of old parcels may be added, but only one new
                ' resulting parcel.
                If Not TipImobil Then
                    OK = True
                Else
                    Dim dr As DataRow
                    For Each dr In modMain._cpfile.Land.Select("NOT LANDID=" & frmMain.currentlandid)
                        If dr("ISNEW") Then
                            OK = False
                            Exit Select
                        End If
                    Next
                    OK = True
                End If

            Case "UPDATE_DATA_LAND"
                If TipImobil Then OK = False

            Case "UPDATE_DATA_UI"
                If TipImobil Then OK = False

            Case "CREATE_UI"
                If TipImobil Then OK = False

            Case "RECREATE_UI"
                If TipImobil Then OK = False

            Case "DISMEMBER_AMALGAMATION_UI"
                If TipImobil Then OK = False

            Case Else
                OK = True
        End Select
        Return OK
    End Function

    Private Sub cmbImmovabletype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImmovabletype.SelectedIndexChanged

    End Sub
End Class
