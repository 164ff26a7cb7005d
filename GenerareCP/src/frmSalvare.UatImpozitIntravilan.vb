' Validates the Land, Parcel, Building and Address tables of _cpfile and reports each problem
' through adaugaEroare. Each public ERRnn routine reads its severity flag, message and suggestion
' from the matching CodValidare row of fValidariCp.Validari. It then calls a private check that
' returns a string array and turns each flagged entry into one message, naming the land through
' ExtractImmNamefromList. The arrays share one layout: index 0 holds "true" or "false", followed
' either by LANDID/label pairs or by bare LANDIDs, and each caller's loop step must match that
' layout. validareUAT stands apart and returns a Boolean that says whether all land units have
' addresses with the same SIRSUP.
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form

#Region "Validari E21"
    ''' <summary>
    ''' Takes the SIRSUP of the first land's address as the reference and requires every other land
    ''' to have an address with the same SIRSUP. Once there are two or more lands, a null ADDRESSID
    ''' on any of them, including the first, fails the check.
    ''' </summary>
    Private Function validareUAT() As Boolean
        ' No land unit, or a single one, passes without a check, even if its ADDRESSID is null.
        If _cpfile.Land.Rows.Count <= 1 Then Return True
        If IsDBNull(_cpfile.Land.Rows(0)("ADDRESSID")) Then Return False
        Dim _sirsup As Integer
        ' Select(...)(0) throws when no Address row matches the ADDRESSID, so every referenced
        ' address must exist.
        _sirsup = _cpfile.Address.Select("ADDRESSID=" & _cpfile.Land.Rows(0)("ADDRESSID"))(0)("SIRSUP")
        For I As Int16 = 1 To _cpfile.Land.Rows.Count - 1
            If IsDBNull(_cpfile.Land.Rows(I)("ADDRESSID")) Then Return False
            ' Returns at the first land whose SIRSUP differs, without checking the rest.
            If Not (_sirsup = _cpfile.Address.Select("ADDRESSID=" & _cpfile.Land.Rows(I)("ADDRESSID"))(0)("SIRSUP")) Then Return False
        Next
        Return True
    End Function
#End Region


#Region "Validari 22"

    Public Sub ERR19()
        ' Select(...)(0) throws if the Validari table has no ERR19 row. TipValidare True turns
        ' every finding into a warning (Avertizare, 1), and False turns it into an error (Eroare,
        ' 0).
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR19'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR19'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR19'")(0)("Sugestie")
        Dim validareCont As String()
        ' The array holds "false" at index 0 when any parcel lacks TAXVALUE, followed by
        ' LANDID/label pairs. For example, two such parcels give ["false", landA, "Parcela 3",
        ' landB, "Parcela 7"].
        validareCont = validareValoareImpozitare("parcela")
        If validareCont(0) = "false" Then
            If tipValidare Then
                ' Step 2 lands on each LANDID slot (1, 3, ...) and reads the label from i + 1. Int
                ' turns the stored LANDID text back into a number for the name lookup.
                For i As Int16 = 1 To validareCont.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns {"true"} unless some row of the chosen table has a null TAXVALUE. Any strEntitate
    ''' other than "parcela" or "constructie" also returns just {"true"}.
    ''' </summary>
    Private Function validareValoareImpozitare(ByVal strEntitate As String) As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        Select Case strEntitate
            Case "parcela"
                For Each rndParcela As DataRow In _cpfile.Parcel
                    If IsDBNull(rndParcela("TAXVALUE")) Then
                        ' ReDim to Length + 1 adds two slots: from length 1 the upper bound
                        ' becomes 2, so index 1 takes the LANDID and index 2 the label. This keeps
                        ' the pairs aligned with the callers' step-2 loops.
                        ReDim Preserve validareCont(validareCont.Length + 1)
                        validareCont(0) = "false"
                        validareCont(validareCont.Length - 1) = "Parcela " & rndParcela("NUMBER")
                        validareCont(validareCont.Length - 2) = rndParcela("LANDID")
                    End If
                Next
            Case "constructie"
                For Each rndConstr As DataRow In _cpfile.Building
                    If IsDBNull(rndConstr("TAXVALUE")) Then
                        ReDim Preserve validareCont(validareCont.Length + 1)
                        validareCont(0) = "false"
                        ' Buildings are labelled C followed by BUILDNO, in contrast to the Parcela
                        ' prefix used for parcels.
                        validareCont(validareCont.Length - 1) = "C" & rndConstr("BUILDNO")
                        validareCont(validareCont.Length - 2) = rndConstr("LANDID")
                    End If
                Next
        End Select
        Return validareCont
    End Function

    ''' <summary>
    ''' Same reporting as ERR19, but for buildings with a null TAXVALUE.
    ''' </summary>
    Public Sub ERR20()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR20'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR20'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR20'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareValoareImpozitare("constructie")
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reporting as ERR19, but driven by buildings whose LEGALAREA is null.
    ''' </summary>
    Public Sub ERR21()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR21'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR21'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR21'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareSupActeConstructii()
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags every building with a null LEGALAREA, using the same LANDID/label pair layout as
    ''' validareValoareImpozitare.
    ''' </summary>
    Private Function validareSupActeConstructii() As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        For Each rndConstr As DataRow In _cpfile.Building
            If IsDBNull(rndConstr("LEGALAREA")) Then
                ReDim Preserve validareCont(validareCont.Length + 1)
                validareCont(0) = "false"
                validareCont(validareCont.Length - 1) = "C" & rndConstr("BUILDNO")
                validareCont(validareCont.Length - 2) = rndConstr("LANDID")
            End If
        Next
        Return validareCont
    End Function

    ''' <summary>
    ''' Reports parcels marked intravilan whose land's address is not intravilan, with one message
    ''' per parcel.
    ''' </summary>
    Public Sub ERR22()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR22'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR22'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR22'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareIntravilanParcela()
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & validareCont(i + 1) & " din " & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' A parcel is flagged only when its own INTRAVILAN is True, its land has an ADDRESSID, and
    ''' that address's INTRAVILAN is False. Parcels on lands without an address pass.
    ''' </summary>
    Private Function validareIntravilanParcela() As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        For Each rndParcela As DataRow In _cpfile.Parcel
            If rndParcela("INTRAVILAN") Then
                If Not IsDBNull(_cpfile.Land.Select("LANDID=" & rndParcela("LANDID"))(0)("ADDRESSID")) Then
                    ' The land row is looked up a second time here. Select(...)(0) throws if the
                    ' LANDID or ADDRESSID has no matching row.
                    If Not _cpfile.Address.Select("ADDRESSID=" & _cpfile.Land.Select("LANDID=" & rndParcela("LANDID"))(0)("ADDRESSID"))(0)("INTRAVILAN") Then
                        ReDim Preserve validareCont(validareCont.Length + 1)
                        validareCont(0) = "false"
                        validareCont(validareCont.Length - 1) = "Parcela " & rndParcela("NUMBER")
                        validareCont(validareCont.Length - 2) = rndParcela("LANDID")
                    End If
                End If
            End If
        Next
        Return validareCont
    End Function

    ''' <summary>
    ''' Unlike ERR19 to ERR22, the array holds bare LANDIDs, so the loop steps by one and the
    ''' message carries only the land name.
    ''' </summary>
    Public Sub ERR23()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR23'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR23'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR23'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareIntravilanImobil()
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags lands that carry at least one building while their address is not intravilan. Lands
    ''' with a null ADDRESSID are skipped.
    ''' </summary>
    Private Function validareIntravilanImobil() As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        For Each rndLand As DataRow In _cpfile.Land
            If IsDBNull(rndLand("ADDRESSID")) Then
                Continue For
            Else
                ' And does not short-circuit, so the address lookup runs for every land that has
                ' an address, even one without buildings.
                If (_cpfile.Building.Select("LANDID=" & rndLand("LANDID")).Length > 0) And _cpfile.Address.Select("ADDRESSID=" & rndLand("ADDRESSID"))(0)("INTRAVILAN") = False Then
                    ' ReDim to the current Length adds exactly one slot, whose index equals the
                    ' old length, for a single LANDID entry.
                    ReDim Preserve validareCont(validareCont.Length)
                    validareCont(0) = "false"
                    validareCont(validareCont.Length - 1) = rndLand("LANDID")
                End If
            End If
        Next
        Return validareCont
    End Function

    Public Sub ERR24()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR24'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR24'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR24'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareConstruitaCC()
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each land, compares the summed MEASUREDAREA of its CC parcels with the summed
    ''' MEASUREDAREA of its buildings and flags the land when the buildings exceed it. For example,
    ''' CC parcels of 300 and 200 give 500 and buildings of 350 and 180 give 530, so the land is
    ''' flagged. A land with no CC parcel is flagged as soon as any of its buildings has a positive
    ''' area.
    ''' </summary>
    Public Function validareConstruitaCC() As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        For Each rndLand As DataRow In _cpfile.Land
            ' Both totals restart at zero for each land.
            Dim suprUAT As Double = 0
            Dim suprConstr As Double = 0
            For Each rndParcela As DataRow In _cpfile.Parcel.Select("LANDID=" & rndLand("LANDID"))
                'daca terenul e curti-constructii
                If rndParcela("USECATEGORY") = "CC" Then
                    suprUAT = suprUAT + rndParcela("MEASUREDAREA")
                End If
            Next
            For Each rndConstr As DataRow In _cpfile.Building.Select("LANDID=" & rndLand("LANDID"))
                ' Buildings without a measured area add nothing to the total.
                If Not IsDBNull(rndConstr("MEASUREDAREA")) Then
                    suprConstr = suprConstr + rndConstr("MEASUREDAREA")
                End If
            Next
            ' The comparison is strictly greater, so buildings that exactly fill the CC area pass.
            If suprConstr > suprUAT Then
                ReDim Preserve validareCont(validareCont.Length)
                validareCont(0) = "false"
                validareCont(validareCont.Length - 1) = rndLand("LANDID")
            End If
        Next
        Return validareCont
    End Function

    ''' <summary>
    ''' Reports each land whose PARCELLEGALAREA is null, with one message per land.
    ''' </summary>
    Public Sub ERR25()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR25'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR25'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR25'")(0)("Sugestie")
        Dim validareCont As String()
        validareCont = validareTotalLegalArea()
        If validareCont(0) = "false" Then
            If tipValidare Then
                For i As Int16 = 1 To validareCont.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To validareCont.Length() - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(validareCont(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the single-LANDID layout, so ERR25 loops with step 1.
    ''' </summary>
    Private Function validareTotalLegalArea() As String()
        Dim validareCont(0) As String
        validareCont(0) = "true"
        For Each rndLand As DataRow In _cpfile.Land
            If IsDBNull(rndLand("PARCELLEGALAREA")) Then
                ReDim Preserve validareCont(validareCont.Length)
                validareCont(0) = "false"
                validareCont(validareCont.Length - 1) = rndLand("LANDID")
            End If
        Next
        Return validareCont
    End Function

#End Region

End Class
