' Runs a group of validations over the loaded cadastral file `_cpfile` and records each failure
' through `adaugaEroare`. Each public ERRnn routine looks up its message, suggestion and severity
' in `fValidariCp.Validari` by its code, calls one private helper, and turns every value the
' helper returns into one entry. Every helper fills its result the same way: element 0 holds
' "true" until anything is found and "false" after that. Elements 1 onward hold the offending
' building labels, land IDs, person IDs, parcel numbers or ready-made message text. The area
' checks also read their percentage limits from the first row of `fValidariCp.DiferenteSuprafete`,
' and the use-category check reads the Dictionary table of `_nomenclator`.
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form


#Region "Eroare34 - artea 2.a"

    ''' <summary>
    ''' Reports buildings whose declared count of individual units doesn't match the units recorded
    ''' for them; each hit is the configured message followed by a building label such as "C3".
    ''' </summary>
    Public Sub ERR34()
        'Să se scrie toate numerele cadastrale ale imobilelor parcele/tarlale care conduc la existenta clădirilor cu unităti individuale, neînregistrate în baza de date – Eroare

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR34'")(0)("TipValidare")
        ' Each lookup indexes the first row returned by Select, so a Validari row with the
        ' matching CodValidare must exist or the indexing throws; every ERRnn routine relies on
        ' this.
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR34'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR34'")(0)("Sugestie")

        valoriGasite = validareNrUIApartamente()

        ' Element 0 becomes "false" only when at least one value was appended, so the loops below
        ' start at 1 to skip the flag itself.
        If valoriGasite(0) = "false" Then
            Dim i As Int16
            ' TipValidare True makes every hit a warning ("Avertizare", 1); False makes every hit
            ' an error ("Eroare", 0).
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " - " & valoriGasite(i), sugestie)
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " - " & valoriGasite(i), sugestie)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks buildings land by land, so a building whose LANDID matches no land row is never
    ''' checked.
    ''' </summary>
    Private Function validareNrUIApartamente() As String()
        ' The array starts with one element, the "true" flag; hits are appended after it.
        Dim valoriNetraduse(0) As String
        valoriNetraduse(0) = "true"

        Dim nrCorespondentiBD As Integer

        For Each teren As CPXML.LandRow In _cpfile.Land.Rows
            Dim cladiriTeren() As DataRow = _cpfile.Building.Select("LANDID=" & teren.LANDID)
            For Each cladire As CPXML.BuildingRow In cladiriTeren
                ' Buildings with no declared IUNO are skipped entirely.
                If Not cladire.IsIUNONull Then
                    nrCorespondentiBD = _cpfile.IU.Select("BUILDINGID=" & cladire.BUILDINGID).Length

                    ' A building is flagged when the declared and recorded counts differ, or when
                    ' it has at most one recorded unit even if the counts agree. For example, IUNO
                    ' 3 with 2 IU rows is flagged, and IUNO 1 with 1 IU row is flagged as well.
                    If cladire.IUNO <> nrCorespondentiBD Or nrCorespondentiBD <= 1 Then
                        ' ReDim to the current Length grows the array by one, because VB bounds
                        ' are upper indexes. A length of 2 becomes 3, and the new slot is index 2.
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = "C" & cladire.BUILDNO
                    End If
                End If

            Next
        Next

        Return valoriNetraduse

    End Function

#End Region

#Region "Eroare 35 - artea 2.e.1"

    ''' <summary>
    ''' Reports lands whose measured area differs from the legal area by an amount inside the band
    ''' from DiferentaMinima to DiferentaMaxima percent.
    ''' </summary>
    Public Sub ERR35()
        'Se verifice dacă rezultatele comparării suprafeţei legale cu suprafaţa măsurată este în limita procentului setat

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR35'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR35'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR35'")(0)("Sugestie")

        valoriGasite = validareProcentTotalLegalArea2()

        If valoriGasite(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    ' Replace swaps every "2" character in the message text for the configured
                    ' minimum percentage. The land ID is converted to a number so
                    ' ExtractImmNamefromList can supply the name shown in parentheses.
                    adaugaEroare("Avertizare", 1, Replace(mesaj, 2, fValidariCp.DiferenteSuprafete(0).DiferentaMinima) & " (" & ExtractImmNamefromList(Int(valoriGasite(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, Replace(mesaj, 2, fValidariCp.DiferenteSuprafete(0).DiferentaMinima) & " (" & ExtractImmNamefromList(Int(valoriGasite(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lands with no legal area are skipped. For existing lands (ISNEW false) the measured area is
    ''' the sum over their parcels; for new lands it is the land row's own MEASUREDAREA.
    ''' </summary>
    Private Function validareProcentTotalLegalArea2() As String()
        Dim valoriNetraduse(0) As String
        valoriNetraduse(0) = "true"

        Dim suprafataTotalaParcela As Double
        Dim liniiParcele() As DataRow

        For Each teren As DataRow In _cpfile.Land
            If IsDBNull(teren("PARCELLEGALAREA")) Then

            Else
                If Not teren("ISNEW") Then
                    suprafataTotalaParcela = 0
                    liniiParcele = _cpfile.Parcel.Select("LANDID=" & teren("LANDID"))
                    For Each linieParcela As CPXML.ParcelRow In liniiParcele
                        ' Parcels without a measured area add nothing, so a land with no measured
                        ' parcels sums to 0 and is compared as such.
                        If Not linieParcela.IsMEASUREDAREANull Then suprafataTotalaParcela += linieParcela("MEASUREDAREA")
                    Next
                    ' Both ends of the band are inclusive and the test is symmetric. Example:
                    ' legal area 1000, minimum 2 and maximum 5 give a band of 20 to 50. A parcel
                    ' sum of 1030 or 970 (difference 30) is flagged, while 1010 (difference 10)
                    ' and 1060 (difference 60) are not.
                    If (fValidariCp.DiferenteSuprafete(0).DiferentaMinima / 100) * teren("PARCELLEGALAREA") <= Math.Abs(suprafataTotalaParcela - teren("PARCELLEGALAREA")) And Math.Abs(suprafataTotalaParcela - teren("PARCELLEGALAREA")) <= (fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * teren("PARCELLEGALAREA") Then
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = teren("LANDID")
                    End If
                Else
                    ' AndAlso keeps the arithmetic from running on a null MEASUREDAREA, so new
                    ' lands without one are not flagged.
                    If Not IsDBNull(teren("MEASUREDAREA")) AndAlso ((fValidariCp.DiferenteSuprafete(0).DiferentaMinima / 100) * teren("PARCELLEGALAREA") <= Math.Abs(teren("MEASUREDAREA") - teren("PARCELLEGALAREA")) And Math.Abs(teren("MEASUREDAREA") - teren("PARCELLEGALAREA")) <= (fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * teren("PARCELLEGALAREA")) Then
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = teren("LANDID")
                    End If
                End If
            End If
        Next

        Return valoriNetraduse
    End Function

#End Region

#Region "Eroare 36 - artea 2.f.1"

    ''' <summary>
    ''' Reports lands whose measured area falls short of the legal area by more than DiferentaMaxima
    ''' percent; every "5" character in the message is replaced by that percentage.
    ''' </summary>
    Public Sub ERR36()

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR36'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR36'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR36'")(0)("Sugestie")

        valoriGasite = validareProcentTotalLegalArea3()


        If valoriGasite(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Avertizare", 1, Replace(mesaj, 5, fValidariCp.DiferenteSuprafete(0).DiferentaMaxima) & " (" & ExtractImmNamefromList(Int(valoriGasite(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, Replace(mesaj, 5, fValidariCp.DiferenteSuprafete(0).DiferentaMaxima) & " (" & ExtractImmNamefromList(Int(valoriGasite(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sources the measured area the same way as validareProcentTotalLegalArea2: the parcel sum for
    ''' existing lands and the land's own MEASUREDAREA for new ones. Only a shortfall is tested.
    ''' </summary>
    Private Function validareProcentTotalLegalArea3() As String()

        Dim valoriNetraduse(0) As String
        valoriNetraduse(0) = "true"

        Dim suprafataTotalaParcela As Double
        Dim liniiParcele() As DataRow

        For Each teren As DataRow In _cpfile.Land
            If IsDBNull(teren("PARCELLEGALAREA")) Then

            Else
                If Not teren("ISNEW") Then
                    suprafataTotalaParcela = 0
                    liniiParcele = _cpfile.Parcel.Select("LANDID=" & teren("LANDID"))
                    For Each linieParcela As CPXML.ParcelRow In liniiParcele
                        If Not linieParcela.IsMEASUREDAREANull Then suprafataTotalaParcela += linieParcela("MEASUREDAREA")
                    Next
                    ' The comparison is strict and one-sided. Example: legal 1000 and maximum 5
                    ' give a limit of -50. A parcel sum of 940 (difference -60) is flagged, 950
                    ' (exactly -50) is not, and any surplus never is.
                    If suprafataTotalaParcela - teren("PARCELLEGALAREA") < (-fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * teren("PARCELLEGALAREA") Then
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = teren("LANDID")
                    End If
                Else
                    If Not IsDBNull(teren("MEASUREDAREA")) AndAlso teren("MEASUREDAREA") - teren("PARCELLEGALAREA") < (-fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * teren("PARCELLEGALAREA") Then
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = teren("LANDID")
                    End If
                End If
            End If
        Next

        Return valoriNetraduse

    End Function

#End Region

#Region "ERR37 Suma partilor comune pentru fiecare UI"

    ''' <summary>
    ''' Reports buildings whose common-part quotas don't add up to a whole. The helper builds the
    ''' full text of each hit, so the configured message is not prepended here.
    ''' </summary>
    Public Sub ERR37()

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR37'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR37'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR37'")(0)("Sugestie")

        valoriGasite = ValidareSumaPartiComune()


        If valoriGasite(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Avertizare", 1, valoriGasite(i), sugestie)
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, valoriGasite(i), sugestie)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' For each building under a land with a declared IUNO, sums every unit's quota as a fraction
    ''' of 1. A FRACTION_QUOTA such as "1/4" adds 0.25, and a PERCENTAGE_QUOTA such as "25" also
    ''' adds 0.25. Any other type is counted in NrCoteProc instead of being summed.
    ''' </summary>
    Private Function ValidareSumaPartiComune() As String()

        Dim valoriNetraduse(0) As String
        valoriNetraduse(0) = "true"

        Dim coteparti As Double
        Dim parts() As String
        Dim NrCoteProc As Int32

        For Each Land As CPXML.LandRow In _cpfile.Land.Rows
            For Each Bld As CPXML.BuildingRow In _cpfile.Building.Select("LANDID=" & Land.LANDID)
                If Not Bld.IsIUNONull Then
                    ' The sum and the counter restart for each building, so quotas never carry
                    ' over from one building to the next.
                    coteparti = 0
                    NrCoteProc = 0
                    Dim UnitatiIndiviuale As DataRow() = _cpfile.IU.Select("BUILDINGID=" & Bld.BUILDINGID)
                    For Each iu As DataRow In UnitatiIndiviuale
                        ' A unit with no quota gets its own message naming its APNO and
                        ' contributes nothing to the building's sum.
                        If IsDBNull(iu("COMMONPARTSAREA")) Then
                            ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                            valoriNetraduse(0) = "false"
                            valoriNetraduse(valoriNetraduse.Length - 1) = "Nu ati completat cota parti comune pentru unitatea individuala " & iu("APNO")
                        Else
                            If iu("COMMONPARTSTYPE") = "FRACTION_QUOTA" Then
                                parts = Split(iu("COMMONPARTSAREA"), "/")

                                ' A value that doesn't split into exactly two numeric parts is
                                ' ignored and adds nothing.
                                If parts.Length = 2 AndAlso (IsNumeric(parts(0)) And IsNumeric(parts(1))) Then
                                    coteparti += (parts(0) / parts(1))
                                End If

                            ElseIf iu("COMMONPARTSTYPE") = "PERCENTAGE_QUOTA" Then

                                If iu("COMMONPARTSAREA").ToString = "" OrElse Not IsNumeric(iu("COMMONPARTSAREA")) Then

                                Else
                                    coteparti += (iu("COMMONPARTSAREA") / 100)
                                End If
                            Else
                                NrCoteProc += 1
                            End If
                        End If

                    Next
                    ' NrCoteProc is compared with the count of all the building's units, including
                    ' those with a null quota. A building is therefore reported as quoted in
                    ' square metres only when it has at least two units and every unit has a
                    ' non-null quota of a type other than the two quota types.
                    If NrCoteProc > 1 And NrCoteProc = _cpfile.IU.Select("BUILDINGID=" & Bld.BUILDINGID).Length Then
                        ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                        valoriNetraduse(0) = "false"
                        valoriNetraduse(valoriNetraduse.Length - 1) = "Cota partilor comune este exprimata in mp pentru constructia C" & Bld.BUILDNO & "."
                    Else
                        ' FormatNumber rounds to two decimals before the comparison with 1, so
                        ' three units of "1/3" (0.999...) or 33.33% each (0.9999) pass. A building
                        ' with a single unit of another type has NrCoteProc 1, skips the branch
                        ' above, and fails here with a sum of 0.
                        If FormatNumber(coteparti, 2) = 1 Then
                            ' Leaves a "false" flag already set by an earlier building or unit
                            ' untouched.
                            If valoriNetraduse(0) <> "false" Then valoriNetraduse(0) = "true"
                        Else
                            ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                            valoriNetraduse(0) = "false"
                            valoriNetraduse(valoriNetraduse.Length - 1) = "Suma partilor comune nu este 100% pentru constructia C" & Bld.BUILDNO & "."
                        End If
                    End If

                End If
            Next

        Next

        Return valoriNetraduse
    End Function

#End Region

#Region "Eroare38 - reprezentanti juridici- verificarea campurilor ADR completate"

    ''' <summary>
    ''' Flags persons with no ADDRESSID, except those whose IDCODE is "Institutiile Statului" or
    ''' "0". The person ID is appended to both the message and the suggestion.
    ''' </summary>
    Public Sub ERR38()

        'se verifica daca pentru fiecare reprezentant este completata Adresa 

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR38'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR38'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR38'")(0)("Sugestie")

        valoriGasite = VerificareAdresa()

        If valoriGasite(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " " & valoriGasite(i), sugestie & " " & valoriGasite(i))
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " " & valoriGasite(i), sugestie & " " & valoriGasite(i))
                Next
            End If
        End If

    End Sub

    Private Function VerificareAdresa() As String()

        Dim valoriNetraduse(0) As String
        valoriNetraduse(0) = "true"

        For Each pers As CPXML.PersonRow In _cpfile.Person.Rows

            If pers.IDCODE <> "Institutiile Statului" AndAlso pers.IDCODE <> "0" Then

                If pers.IsADDRESSIDNull Then
                    ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                    valoriNetraduse(0) = "false"
                    valoriNetraduse(valoriNetraduse.Length - 1) = pers.PERSONID

                End If
            End If

        Next

        Return valoriNetraduse
    End Function

#End Region

#Region "ERR39 -Verificarea campurilor USECATEGORY din PARCELS completate"

    ''' <summary>
    ''' Flags parcels whose use category isn't exactly one known USECAT item in the nomenclature
    ''' dictionary. The parcel number is appended to both the message and the suggestion.
    ''' </summary>
    Public Sub ERR39()

        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR39'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR39'")(0)("Mesaj")

        Dim valoriGasite() As String

        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR39'")(0)("Sugestie")

        valoriGasite = VerificareCatParcela()

        If valoriGasite(0) = "false" Then
            Dim i As Int16
            If tipValidare Then
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " " & valoriGasite(i), sugestie & " " & valoriGasite(i))
                Next
            Else
                For i = 1 To valoriGasite.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " " & valoriGasite(i), sugestie & " " & valoriGasite(i))
                Next
            End If
        End If

    End Sub

    Private Function VerificareCatParcela() As String()

        Dim valoriNetraduse(0) As String
        Dim dtDictionar As DataTable = _nomenclator.Tables("Dictionary").Copy
        valoriNetraduse(0) = "true"

        For Each pc As CPXML.ParcelRow In _cpfile.Parcel.Rows

            ' Apostrophes are doubled so the category can sit inside the quoted filter literal. A
            ' code found zero times fails the exactly-one test, and so does a code found more than
            ' once.
            If dtDictionar.Select("DICTIONARYCODE= 'USECAT' AND DICTIONARYITEMCODE = '" & Replace(pc.USECATEGORY, "'", "''") & "'").Length <> 1 Then

                ReDim Preserve valoriNetraduse(valoriNetraduse.Length)
                valoriNetraduse(0) = "false"
                valoriNetraduse(valoriNetraduse.Length - 1) = pc.NUMBER

            End If

        Next

        Return valoriNetraduse
    End Function

#End Region

End Class
