Public Class frmActe

    'pastreaza referinta catre randul ce trebuie editat sau,
    'in cazul adaugarii unui act nou, randul nou creat
    Public _currentdeed As CPXML.DeedRow

    'indica daca valorile setate sunt invalide
    Dim booInputIncorect As Boolean = False
    'indicator modificare/adaugare
    Dim booEditare As Boolean = False

    ''' <summary>
    ''' The code list must be bound before PopulateControls runs, otherwise setting SelectedValue
    ''' finds no item to select.
    ''' </summary>
    Private Sub frmActe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'umple ComboBox-ul cu valorile din nomenclator
        PopulateDictionaries()

        'indicator ca actul va fi adaugat
        'sau va fi modificat actul existent
        If _currentdeed Is Nothing Then 'INTRODUCERE DATE

            'creaza un rand nou pentru act
            _currentdeed = _cpfile.Deed.NewDeedRow

            ' The new row is not added to the Deed table here; booEditare False turns on the
            ' duplicate check in SaveDeed.
            booEditare = False

        Else 'EDITARE DATE

            'afiseaza datele actului
            PopulateControls()
            booEditare = True

        End If

    End Sub



    ''' <summary>
    ''' Works on a copy, so this row filter and sort do not change the default view of the shared
    ''' Dictionary table.
    ''' </summary>
    Private Sub PopulateDictionaries()

        'creaza o copie a nomenclatorului
        Dim dtNomenclator As DataTable = _nomenclator.Tables("Dictionary").Copy

        'completeaza lista tipurilor de documente
        dtNomenclator.DefaultView.RowFilter = "DICTIONARYCODE = 'DOCT'"
        dtNomenclator.DefaultView.Sort = "DICTIONARYITEMNAME"
        ' DataSource is set before ValueMember and DisplayMember so the combo binds to the already
        ' filtered and sorted view.
        cmbDeedType.DataSource = dtNomenclator
        cmbDeedType.ValueMember = "DICTIONARYITEMCODE"
        cmbDeedType.DisplayMember = "DICTIONARYITEMNAME"

    End Sub

    Private Sub PopulateControls()

        txtDeedNumber.Text = _currentdeed.DEEDNUMBER

        If _currentdeed.IsDEEDDATENull Then
            txtDeedDate.Text = ""
        Else
            txtDeedDate.Text = Format(_currentdeed.DEEDDATE, "dd.MM.yyyy")
        End If

        If _currentdeed.DEEDTYPE <> "" Then
            cmbDeedType.SelectedValue = _currentdeed.DEEDTYPE
        Else
            cmbDeedType.SelectedIndex = -1
        End If

        txtDeedAuthority.Text = _currentdeed.AUTHORITY

    End Sub

    ''' <summary>
    ''' Every check runs, so several messages can appear in turn. On False the row is left
    ''' untouched; on True all fields are written.
    ''' </summary>
    Public Function SaveDeed() As Boolean

        Dim booRetVal As Boolean = True
        Dim strDeedType As String
        Dim r As DataRow

        'daca nu s-a completat campul
        If Trim(txtDeedNumber.Text) = "" Then
            MsgBox("Nu ati completat numarul documentului.", vbExclamation + vbOKOnly, "Validare Document")
            booRetVal = False
        End If

        'seteaza data
        'aici trebuie setata culture info necesara citirii
        My.Application.ChangeCulture("ro-RO")


        If Not txtDeedDate.MaskCompleted Then
            MsgBox("Nu ati completat data documentului.", vbExclamation + vbOKOnly, "Validare Document")
            booRetVal = False
        Else
            If txtDeedDate.MaskCompleted Then
                If Not IsDate(txtDeedDate.Text) Then
                    MsgBox("Data introdusa este incorecta. Verificati data introdusa sau setarile din Regional Settings", vbExclamation + vbOKOnly, "Validare Document")
                    booRetVal = False
                End If

            End If
        End If
        'daca nu s-a selectat tipul documentului
        If cmbDeedType.SelectedIndex = -1 Then
            MsgBox("Nu ati selectat tipul documentului.", vbExclamation + vbOKOnly, "Validare Document")
            booRetVal = False
        End If

        'daca nu s-a completat campul autoritate
        If Trim(txtDeedAuthority.Text) = "" Then
            MsgBox("Nu ati completat autoritatea emitenta a documentului.", vbExclamation + vbOKOnly, "Validare Document")
            booRetVal = False
        Else
            testalfanumeric(txtDeedAuthority.Text)
            If booInputIncorect Then
                MsgBox("Numele autoritatii emitente a documentului trebuie sa fie alfanumeric.", vbExclamation + vbOKOnly, "Validare Document")
                booRetVal = False
                txtDeedAuthority.Focus()

            End If
        End If

        'parcurge intreg tabelul daca adauga un act nou
        If booEditare = False Then
            For Each r In _cpfile.Deed

                ' Existing rows without a date are skipped, so they never count as duplicates.
                If (r("DEEDDATE").ToString <> "") And (txtDeedDate.MaskCompleted = True) Then


                    ' A deed counts as already listed only when number, date and type all match.
                    If r("DEEDNUMBER") = Trim(txtDeedNumber.Text) And _
                    r("DEEDDATE") = txtDeedDate.Text And r("DEEDTYPE") = cmbDeedType.SelectedValue Then

                        MsgBox("Actul introdus exista in lista", MsgBoxStyle.Critical, "Eroare")
                        booRetVal = False
                        Exit For

                    End If
                End If
            Next
        End If


        'returneaza rezultatul validarii
        If Not booRetVal Then
            ' The culture is restored before the early return as well, so ro-RO never stays active
            ' after this call.
            My.Application.ChangeCulture("en-US")
            Return booRetVal
        End If

        'seteaza data
        If txtDeedDate.MaskCompleted Then

            ' Under ro-RO the day comes first, so 05.03 is read as 5 March, not May 3.
            _currentdeed.DEEDDATE = DateValue(txtDeedDate.Text)
        Else
            _currentdeed.SetDEEDDATENull()
        End If


        'seteaza numarul
        _currentdeed.DEEDNUMBER = Trim(txtDeedNumber.Text)

        'schimba valoarea tipului documentului in text
        strDeedType = cmbDeedType.SelectedValue.ToString
        _currentdeed.DEEDTYPE = cmbDeedType.SelectedValue

        'seteaza autoritatea
        _currentdeed.AUTHORITY = Trim(txtDeedAuthority.Text)
        ' Needs at least one FileDescription row; the first row's FILEID is used.
        _currentdeed.FILEID = CType(_cpfile.FileDescription.Rows(0), CPXML.FileDescriptionRow).FILEID
        'asta odata configurari regionale terminate
        My.Application.ChangeCulture("en-US")

        'rezultatul validarii este pozitiv
        Return booRetVal

    End Function

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        'salveaza datele
        If SaveDeed() = False Then
            ' On failure the dialog stays open so the user can correct the fields.
            Exit Sub
        End If

        'inchide modalul 
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'inchide modalul
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

   
    Private Sub txtDeedNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeedNumber.TextChanged

    End Sub

    Private Sub cmbDeedType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDeedType.KeyDown

        ' Delete clears the type, which SaveDeed then rejects as not selected.
        If e.KeyData = Keys.Delete Then cmbDeedType.SelectedIndex = -1

    End Sub

    'reseteaza indicatorul de valori invalide
    Private Sub testalfanumeric(ByVal textacte As String)

        'se presupune ca valorile setate sunt corecte

        booInputIncorect = False

    End Sub

  
End Class
