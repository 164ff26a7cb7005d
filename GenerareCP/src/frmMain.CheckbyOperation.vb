' Decides whether the operation type chosen in cmbOperationType may be applied to the open CP file
' (_cpfile), or whether one more property may be added under it. It decides from the number of
' rows in _cpfile.Land, their ISNEW flags and the OPERATIONTYPE stored in the first
' FileDescription row. Each Select Case branch first runs its switch checks when changeop is True,
' then its add checks when addimm is True. It shows a message box and returns False on the first
' rule broken. Some branches offer a repair instead: they flip ISNEW in place, or open frmImobil
' on the single property and then rebuild lstImmovables, VIEWMAP and tabOptions before returning
' True.
Imports NetTopologySuite
Imports NetTopologySuite.IO
Imports GenerareCP.CPXML
Imports GenerareCP.Common
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Verifica daca se poate schimba operatiunea
    ''' </summary>
    ''' <param name="addimm">
    ''' True daca se cheama functia din butonul add imobil→false daca se cheama din switch tip operatiune
    ''' </param>
    ''' <param name="isnew">
    ''' True/false se transmite doar in cazul operatiunii de add imobil pentru a sti daca cheama cu imobil vechi sau nou
    ''' </param>
    ''' <param name="changeop">
    ''' True daca se cheama pentru schimbarea operatiunii False pentru apel din alte parti 
    ''' </param>
    ''' <remarks>Functia trebuie apelata fie intr-un switch_operation cand se schimba tipu operatinunii fie cu buton de add imobil</remarks>
    Public Function CheckbyOperation(ByVal addimm As Boolean, ByVal isnew As Boolean, ByVal changeop As Boolean) As Boolean
        ' Working values shared by the branches: needchangelandtoold and raspunsNou serve
        ' FIRST_REGISTRATION, imobilNou serves UPDATE_DATA_LAND, and answer holds the Yes/No reply
        ' in the branches that offer to make a property old.
        Dim imobilNou As Boolean
        Dim needchangelandtoold As Boolean
        Dim raspunsNou As MsgBoxResult
        Dim answer As MsgBoxResult

        ' With no file loaded the function leaves without setting a result, so VB returns the
        ' Boolean default False and the caller sees the switch or the addition as refused.
        If _cpfile Is Nothing Then Exit Function
        ' The selected operation code is matched as a string. Most branches also test the
        ' OPERATIONTYPE already stored in FileDescription.Rows(0), so the result depends on both
        ' the new choice and what the file holds.
        Select Case cmbOperationType.SelectedValue
            'Receptie tehnica
            Case "TECH_APPROVAL"
                ' When switching, a file that already holds land passes only if its stored type is
                ' TECH_APPROVAL or JUDICIAL_EXPERTISE, so the two technical-reception kinds can be
                ' swapped with each other. An empty Land table passes whatever the stored type is.
                If changeop Then
                    'verifica daca pt op in care se schimba vine din altfel decat receptie tehnica  rtsav pt rtea
                    If _cpfile.Land.Rows.Count > 0 And _cpfile.FileDescription.Rows(0).OPERATIONTYPE <> "JUDICIAL_EXPERTISE" And _cpfile.FileDescription.Rows(0).OPERATIONTYPE <> "TECH_APPROVAL" Then
                        MsgBox("Pentru operatiunea de 'Receptie tehnica' trebuie folosit fisier nou.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else

                        Return True
                    End If

                ElseIf addimm Then
                    ' Technical reception allows one property: with 0 rows the add is accepted,
                    ' and with Land.Rows.Count = 1 the message is shown and False is returned.
                    If _cpfile.Land.Rows.Count = 1 Then
                        MsgBox("Nu puteti avea mai mult de o receptie tehnica pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else

                        Return True
                    End If
                Else
                    ' Calls that neither switch the operation nor add a property are accepted
                    ' without any check.
                    Return True
                End If
                'Receptie tehnica expertiza judiciara
            Case "JUDICIAL_EXPERTISE"
                ' Same rule as TECH_APPROVAL: the switch is refused only when land exists and the
                ' stored type is neither technical-reception kind.
                If changeop Then
                    'verifica daca pt op in care se schimba vine din altfel decat receptie tehnica  rtsav pt rtea
                    If _cpfile.Land.Rows.Count > 0 And _cpfile.FileDescription.Rows(0).OPERATIONTYPE <> "JUDICIAL_EXPERTISE" And _cpfile.FileDescription.Rows(0).OPERATIONTYPE <> "TECH_APPROVAL" Then
                        MsgBox("Pentru operatiunea de 'Receptie tehnica expertiza judiciara' trebuie folosit fisier nou.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else

                        Return True

                    End If
                ElseIf addimm Then
                    ' Single-property limit as for TECH_APPROVAL: the add is refused as soon as
                    ' one row exists.
                    If _cpfile.Land.Rows.Count = 1 Then
                        MsgBox("Nu puteti avea mai mult de de o receptie tehnica pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else

                        Return True
                    End If

                Else
                    Return True
                End If
                'Primo inregistrare
            Case "FIRST_REGISTRATION"
                ' Switching to registration of new properties: a file stored as either
                ' technical-reception kind that already has land cannot be converted. An empty
                ' file passes this test and goes on to the age checks.
                If changeop Then
                    'verifica daca pt op in care se schimba vine din receptie tehnica sau alt fisier cu imobile noi
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        ' Only a non-empty Land table blocks here, so an empty technical-reception
                        ' file may still change to this operation.
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie tehnica' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")
                            Return False
                        End If
                    End If

                    needchangelandtoold = False
                    ' Every land row is scanned and the flag is raised if any is old (ISNEW
                    ' False). A single old row among several new ones is enough to trigger the
                    ' offer below.
                    For Each imm As LandRow In _cpfile.Land
                        If imm.ISNEW = False Then needchangelandtoold = True 'doar daca exista o imobili vechi dar selectat imobili noi sa ceara 
                    Next

                    ' Instead of refusing outright, the user is told the rule and then asked
                    ' whether to convert. Yes turns every old row into a new one, No refuses the
                    ' switch.
                    If needchangelandtoold Then
                        MsgBox("Imobilele pentru operatiunea cadastrala selectata trebuie sa fie noi.", MsgBoxStyle.Exclamation, "Validare operatiune")
                        raspunsNou = MsgBox("Vreti sa schimbati tipul imobilului/imobilelor in NOU pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                        If raspunsNou = MsgBoxResult.Yes Then
                            'change land to new
                            For Each imm As LandRow In _cpfile.Land
                                If imm.ISNEW = False Then imm.ISNEW = True
                            Next

                            ' The list and the dependent controls are rebuilt from the changed
                            ' rows so they show the properties as new. The branch then returns
                            ' True and skips the isnew checks that follow.
                            PopulateImmovables()
                            PopulateControls()

                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If

                ' The add path and the other calls end in the same isnew test, so a switch to
                ' FIRST_REGISTRATION is refused unless isnew is True. Example: changeop True,
                ' addimm False, isnew False and all rows already new: the scan leaves the flag
                ' False, the code reaches this test, and it returns False.
                If addimm Then 'vine din buton add imobil
                    If Not isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie nou.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                Else 'sunt in susreceptie tehnica op
                    If Not isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie nou.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True

            ' Registration of a single existing property. When switching, the branch refuses
            ' technical-reception files with land and refuses more than one row. A single new row
            ' triggers an offer to change it to old through frmImobil.
            Case "FIRST_REGISTRATION_UI"
                If changeop Then
                    'verifica daca pt op in care se schimba vine din receptie tehnica sau alt fisier cu imobile noi
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie tehnica' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    ' Two or more rows break the single-property rule whatever their flags; this
                    ' is tested before the age of the row.
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                    ' Exactly one row that is new: after the warning, Yes opens frmImobil so the
                    ' user can change the row's type, and No refuses the switch.
                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")

                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                ' Selecting the first list item makes SelectedValue yield that
                                ' item's LANDID, and FindByLANDID turns it into the row handed to
                                ' the form.
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                ' ShowDialog blocks until the form closes. Only a DialogResult of
                                ' OK counts as accepted; any other result refuses the switch.
                                f.ShowDialog(Me)
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    ' After OK the property list is rebuilt, the edited row is
                                    ' reselected by its LANDID, and the map's elements are
                                    ' replaced with what RepopulateGraphic returns for
                                    ' VIEWMAP.Errors. The map is then repainted, and tabOptions is
                                    ' enabled once the list holds any item.
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True

                                    ' True is returned straight from here, so the addimm and isnew
                                    ' checks below do not run after a successful edit.
                                    Return True
                                Else
                                    'la abandon
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If
                        End If
                    End If

                End If
                ' An add is refused once any row exists, which keeps the limit at one, and refused
                ' for a new property. Calls that are not adds still reject isnew True.
                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If

                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                Else
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True
            ' Dismembering allows one old parent and any number of new parts. Unlike
            ' FIRST_REGISTRATION_UI, the technical-reception test here runs on every call, adds
            ' included, not only when changeop is True.
            Case "DISMEMBER"
                If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If

                If changeop Then
                    ' DataTable.Select with the filter ISNEW =FALSE returns the old rows, and more
                    ' than one blocks the switch. Example: rows old, old, new give Length 2 and
                    ' the switch is refused; rows old, new, new give Length 1 and it is allowed.
                    If _cpfile.Land.Select("ISNEW =FALSE").Length > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                If addimm Then
                    ' An old property may not be added when exactly one old row already exists;
                    ' new properties are not limited here. Example: one old row with isnew False
                    ' is refused, and the same table with isnew True is accepted.
                    If _cpfile.Land.Select("ISNEW =FALSE").Length = 1 And Not isnew Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True

            ' Amalgamation mirrors DISMEMBER: any number of old properties but at most one new
            ' result. The technical-reception test again runs on every call.
            Case "AMALGAMATION"
                If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                If changeop Then
                    ' Counts the rows with ISNEW =TRUE; two or more block the switch.
                    If _cpfile.Land.Select("ISNEW =TRUE").Length > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil NOU pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                If addimm Then
                    ' Adding a new property is refused when exactly one new row exists; old
                    ' properties can be added without limit.
                    If _cpfile.Land.Select("ISNEW =TRUE").Length = 1 And isnew Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil NOU pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True

            Case "UPDATE_DATA_LAND"
                ' For UPDATE_DATA_LAND the technical-reception test runs on every call. The switch
                ' checks below then allow at most one row, and that row must be old.
                If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                If changeop Then
                    ' More than one row breaks the single-property rule before any age check runs.
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                    ' After the count check the table holds zero or one row. imobilNou ends
                    ' True only when that row is new, so the conversion block runs only for a
                    ' single new property.
                    imobilNou = False

                    For Each imm As LandRow In _cpfile.Land
                        If imm.ISNEW Then imobilNou = True
                    Next

                    'verifica imobilul singur daca este vechi
                    If imobilNou Then
                        ' Rereads the first row. With at most one row left and imobilNou True,
                        ' this is the new row the loop found.
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul/Imobilele pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului/imobilelor in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                            If answer = MsgBoxResult.Yes Then

                                ' Opens frmImobil once for each new row. With at most one row in
                                ' the table the form is shown at most once, and a result other
                                ' than OK returns False at once.
                                For Each imm As LandRow In _cpfile.Land
                                    If imm.ISNEW Then
                                        'open frmimobil pt schimabre tipuil de imbobil

                                        Dim f As New frmImobil
                                        ' The first list item is selected before the form opens,
                                        ' while the row given to the form comes straight from the
                                        ' loop variable.
                                        lstImmovables.SelectedItem = lstImmovables.Items(0)
                                        f._currentland = imm
                                        f.ShowDialog(Me)
                                        If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                            ' After OK the list, the selection, the map and
                                            ' tabOptions are refreshed, as in the single-property
                                            ' branches above.
                                            PopulateImmovables()

                                            lstImmovables.SelectedValue = f._currentland.LANDID

                                            VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                            VIEWMAP.Invalidate()
                                            If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True

                                        Else
                                            'la abandon
                                            'ramasn in fisierul vechi
                                            Return False
                                        End If
                                    End If
                                Next
                                ' Reached only when every new row's dialog ended with OK; the add
                                ' checks below are skipped.
                                Return True
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If
                ' An add is refused when any row exists, and also refused for a new property when
                ' the table is empty. Calls that are not adds reject isnew True.
                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                Else
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True


            ' UPDATE_DATA_UI has the same shape as FIRST_REGISTRATION_UI. The technical-reception
            ' test and the one-row limit apply only when switching, and a single new row is
            ' offered for conversion through frmImobil.
            Case "UPDATE_DATA_UI"
                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                    ' Only a single new row reaches the conversion offer; a single old row, or an
                    ' empty table, falls through to the add checks.
                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")

                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                ' Only an OK result refreshes the form and accepts the switch;
                                ' closing the form any other way returns False.
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True


                                    Return True
                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If
                        End If
                    End If


                End If
                ' An add is refused when a row already exists, and a new property is refused even
                ' when the table is empty.
                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                Else
                    ' Outside the add path, isnew True still refuses the call, so a switch must
                    ' pass isnew False to succeed.
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True
            ' For CREATE_UI the technical-reception test runs on every call. The switch then
            ' allows at most one row and offers to convert a single new row to old.
            Case "CREATE_UI"
                If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                If changeop Then

                    ' Two or more rows refuse the switch before the age of the row is looked at.
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If

                    'verifica imobilul singur daca este vechi

                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul trebuie sa fie VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                ' On OK the same refresh as the other single-property branches
                                ' runs, and True is returned without reaching the add checks.
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True
                                    Return True
                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If
                ' This branch has no isnew test for calls that are not adds, so a plain switch
                ' with isnew True is accepted here.
                If addimm Then
                    ' For a row count, the >= 1 test is the same as > 0: any existing row refuses
                    ' the add.
                    If _cpfile.Land.Rows.Count >= 1 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul trebuie sa fie VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                End If
                Return True

            ' RECREATE_UI follows CREATE_UI, except that the technical-reception test runs only
            ' when changeop is True, so adds to such a file are not blocked by it.
            Case "RECREATE_UI"
                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    ' A second row refuses the switch before the single-row age check below.
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If

                    'verifica imobilul singur daca este vechi

                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul trebuie sa fie VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                ' OK refreshes the list, the map and the tabs and accepts the
                                ' switch; any other result keeps the call refused.
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True
                                    Return True

                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If
                ' As in CREATE_UI, only the add path checks isnew. Example: addimm True on an
                ' empty table with isnew True is refused, and with isnew False it is accepted.
                If addimm Then
                    If _cpfile.Land.Rows.Count >= 1 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul trebuie sa fie VECHI pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                End If
                Return True

            ' DISMEMBER_AMALGAMATION_UI uses the single-old-property rules of
            ' FIRST_REGISTRATION_UI, including the isnew test for calls that are not adds.
            Case "DISMEMBER_AMALGAMATION_UI"
                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    ' More than one row refuses the switch whatever the rows' flags.
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If

                    'verifica imobilul singur daca este vechi

                    If _cpfile.Land.Rows.Count = 1 Then
                        ' A single new row leads to the warning and the Yes/No offer; Yes opens
                        ' frmImobil on the row found through the first list item.
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")

                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True
                                    Return True
                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If
                ' An add is refused once any row exists, and a new property is refused on an empty
                ' table.
                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                Else
                    ' Calls that are not adds refuse isnew True, matching the other
                    ' single-old-property branches.
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True
            ' Boundary rectification only blocks switching a technical-reception file that has
            ' land. Row count and new/old flags are not checked, and adds always pass.
            Case "RECTIFY_BOUNDARIES"
                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                End If

                ' Every call that gets past the switch test is accepted, including adds of new or
                ' old properties.
                Return True


            Case "UPDATE_DATA_LAND"
                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If


                    'verifica imobilul singur daca este vechi

                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True
                                    Return True
                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If

                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                Else
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True
            Case "UPDATE_DATA_UI"

                If changeop Then
                    If _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "TECH_APPROVAL" Or _cpfile.FileDescription.Rows(0).OPERATIONTYPE = "JUDICIAL_EXPERTISE" Then
                        If _cpfile.Land.Rows.Count > 0 Then
                            MsgBox("CP-uri provenite din operatiunea de 'Receptie lucrari de specialitate' nu pot fi schimbate in tip 'Receptie imobile'.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If
                    End If
                    If _cpfile.Land.Rows.Count > 1 Then
                        MsgBox("Nu puteti avea mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If


                    'verifica imobilul singur daca este vechi

                    If _cpfile.Land.Rows.Count = 1 Then
                        If _cpfile.Land.Rows(0).ISNEW Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi. ", MsgBoxStyle.Exclamation, "Validare operatiune")
                            answer = MsgBox("Vreti sa schimbati tipul imobilului in VECHI pentru a schimba operatiunea cadastrala ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Schimbare operatiune")
                            If answer = MsgBoxResult.Yes Then
                                'open frmimobil pt schimabre tipuil de imbobil

                                Dim f As New frmImobil
                                lstImmovables.SelectedItem = lstImmovables.Items(0)
                                f._currentland = _cpfile.Land.FindByLANDID(lstImmovables.SelectedValue)
                                f.ShowDialog(Me)
                                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                    PopulateImmovables()

                                    lstImmovables.SelectedValue = f._currentland.LANDID

                                    VIEWMAP.Elements = RepopulateGraphic(VIEWMAP.Errors)
                                    VIEWMAP.Invalidate()
                                    If lstImmovables.Items.Count > 0 Then tabOptions.Enabled = True
                                    Return True
                                Else
                                    'la abandon
                                    'ramasn in fisierul vechi
                                    Return False
                                End If
                            Else
                                'revenire la fisier
                                Return False
                            End If

                        End If
                    End If
                End If

                If addimm Then
                    If _cpfile.Land.Rows.Count > 0 Then
                        MsgBox("Nu puteti adauga mai mult de 1 imobil pentru operatiunea cadastrala selectata.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    Else


                        If isnew Then
                            MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                            Return False
                        End If

                    End If
                Else
                    If isnew Then
                        MsgBox("Imobilul pentru operatiunea cadastrala selectata trebuie sa fie vechi.", MsgBoxStyle.Exclamation, "Validare operatiune")

                        Return False
                    End If
                End If
                Return True

            ' Any other operation code matches no rule. The function then ends without a Return,
            ' so the Boolean default False is returned.
            Case Else

        End Select
    End Function

End Class
