' Runs a set of consistency checks on the loaded data set _cpfile and reports each failure through
' adaugaEroare. Each public ERRnn routine reads its own row from fValidariCp.Validari by code to
' get the severity flag, message text and suggestion, then calls a private check over the Land,
' Parcel, Building, IU, Address or BuildingCommonParts tables. Most checks return a string array
' whose slot 0 is "true" or "false" and whose later slots hold the offending records, one per
' finding or in pairs. The reporter then adds one entry per finding. ERR26 and its check also read
' the percentage limit in fValidariCp.DiferenteSuprafete(0).
Imports NetTopologySuite.Geometries
Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form

    Public Sub ERR26()
        ' TipValidare True makes every finding of this check a warning (level 1) and False makes
        ' it an error (level 0). At least one ERR26 row must exist, because (0) on an empty Select
        ' result throws.
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR26'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR26'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR26'")(0)("Sugestie")

        vect = validareProcentTotalLegalArea()

        ' Slot 0 becomes "false" only when a LANDID is appended, so the loops below run over real
        ' entries only.
        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' Each "5" in the message text is replaced by the configured maximum
                    ' percentage. vect(i) holds a LANDID as text, and Int converts it before the
                    ' land name is looked up.
                    adaugaEroare("Avertizare", 1, Replace(mesaj, 5, fValidariCp.DiferenteSuprafete(0).DiferentaMaxima) & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, Replace(mesaj, 5, fValidariCp.DiferenteSuprafete(0).DiferentaMaxima) & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks each land with a legal parcel area against its measured area and appends the LANDID
    ''' of every land whose excess is beyond the allowed percentage.
    ''' </summary>
    Private Function validareProcentTotalLegalArea() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each r As DataRow In _cpfile.Land
            If IsDBNull(r("PARCELLEGALAREA")) Then Continue For
            ' For an existing land, the measured area is the sum of its parcels' MEASUREDAREA, and
            ' parcels with a null value add nothing. A new land uses its own MEASUREDAREA.
            If Not (r("ISNEW")) Then
                Dim MeasureArea As Double = 0
                For Each p As DataRow In _cpfile.Parcel.Select("LANDID=" & (r("LANDID")))
                    If Not CType(p, CPXML.ParcelRow).IsMEASUREDAREANull Then
                        MeasureArea += p("MEASUREDAREA")
                    End If
                Next
                ' Only an excess is flagged. With PARCELLEGALAREA 1000 and DiferentaMaxima 5 the
                ' limit is 50, so a measured sum of 1060 is reported and 940 is not.
                If MeasureArea - r("PARCELLEGALAREA") > (fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * r("PARCELLEGALAREA") Then
                    ' ReDim Preserve to s.Length raises the upper bound by one and keeps the
                    ' earlier ids. The new last slot then receives the LANDID.
                    ReDim Preserve s(s.Length)
                    s(0) = "false"
                    s(s.Length - 1) = r("LANDID")
                End If
            Else
                ' A new land without MEASUREDAREA is skipped rather than compared.
                If Not IsDBNull(r("MEASUREDAREA")) AndAlso r("MEASUREDAREA") - r("PARCELLEGALAREA") > (fValidariCp.DiferenteSuprafete(0).DiferentaMaxima / 100) * r("PARCELLEGALAREA") Then
                    ReDim Preserve s(s.Length)
                    s(0) = "false"
                    s(s.Length - 1) = r("LANDID")
                End If
            End If
        Next
        Return s
    End Function
    Public Sub ERR27()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR27'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR27'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR27'")(0)("Sugestie")
        vect = validareCladiriLegalArea()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' Reports the same way as ERR26, but the message is used unchanged.
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends the LANDID of each land whose BUILDINGLEGALAREA is null.
    ''' </summary>
    Private Function validareCladiriLegalArea() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each r As DataRow In _cpfile.Land
            If IsDBNull(r("BUILDINGLEGALAREA")) Then
                ReDim Preserve s(s.Length)
                s(0) = "false"
                s(s.Length - 1) = r("LANDID")
            End If
        Next
        Return s
    End Function
    Public Sub ERR28()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR28'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR28'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR28'")(0)("Sugestie")
        vect = validareNrApartamente()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' After slot 0, vect holds a LANDID and a building label in pairs. i reads the
                    ' LANDID and i + 1 reads the label, and the extra i += 1 plus Next advance by
                    ' two. For {"false","12","C3"} the text ends with "(C3 din " followed by the
                    ' name of land 12.
                    adaugaEroare("Avertizare", 1, mesaj & " (" & vect(i + 1) & " din " & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                    i += 1
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & vect(i + 1) & " din " & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                    i += 1
                Next
            End If
        End If

    End Sub
    Private Function validareNrApartamente() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each r As DataRow In _cpfile.Building.Rows
            If IsDBNull(r("IUNO")) Then Continue For
            ' IUNO is compared with the number of IU rows linked by BUILDINGID. A building with a
            ' null IUNO is not checked.
            If Not (r("IUNO") = _cpfile.IU.Select("BUILDINGID=" & r("BUILDINGID")).Length) Then
                ' Growing by two keeps the array length odd. LANDID goes to s.Length - 2 and "C"
                ' plus BUILDNO goes last, which is the order the reporters read.
                ReDim Preserve s(s.Length + 1)
                s(0) = "false"
                s(s.Length - 1) = "C" & r("BUILDNO")
                s(s.Length - 2) = r("LANDID")
            End If
        Next
        Return s
    End Function
    Public Sub ERR29()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR29'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR29'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR29'")(0)("Sugestie")

        vect = validareProvenientaAp()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' Each entry already starts with a space before APNO, so it is appended to the
                    ' message directly.
                    adaugaEroare("Avertizare", 1, mesaj & vect(i), sugestie)
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & vect(i), sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flags every IU row that has no OLDIU value and records its APNO.
    ''' </summary>
    Private Function validareProvenientaAp() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each r As DataRow In _cpfile.IU.Rows
            If IsDBNull(r("OLDIU")) Then
                ReDim Preserve s(s.Length)
                s(0) = "false"
                s(s.Length - 1) = " " & r("APNO")
            End If
        Next
        Return s
    End Function
    Public Sub ERR30()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR30'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR30'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR30'")(0)("Sugestie")

        vect = validareUATConstUATImm()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' Reads the entries in pairs, as ERR28 does, with LANDID at i and the building
                    ' label at i + 1.
                    adaugaEroare("Avertizare", 1, mesaj & " (" & vect(i + 1) & " din " & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                    i += 1
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & vect(i + 1) & " din " & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                    i += 1
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' For each land with an address, checks each of its buildings that has an address. It compares
    ''' the SIRSUP of the two addresses and records each mismatch as a LANDID and building-label
    ''' pair.
    ''' </summary>
    Private Function validareUATConstUATImm() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each rLand As CPXML.LandRow In _cpfile.Land.Rows
            If rLand.IsADDRESSIDNull Then Continue For
            Dim buildingrows() As DataRow = _cpfile.Building.Select("LANDID=" & rLand("LANDID"))
            For Each rBuild As CPXML.BuildingRow In buildingrows
                If rBuild.IsADDRESSIDNull Then Continue For
                ' Both ADDRESSIDs must match a row in Address, because (0) on an empty Select
                ' result throws.
                If Not (_cpfile.Address.Select("ADDRESSID=" & rLand("ADDRESSID"))(0)("SIRSUP") = _cpfile.Address.Select("ADDRESSID=" & rBuild("ADDRESSID"))(0)("SIRSUP")) Then
                    ReDim Preserve s(s.Length + 1)
                    s(0) = "false"
                    s(s.Length - 1) = "C" & rBuild("BUILDNO")
                    s(s.Length - 2) = rBuild("LANDID")
                End If
            Next
        Next
        Return s

    End Function
    '23.03.2015
    Public Sub ERR31()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR31'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR31'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR31'")(0)("Sugestie")

        vect = validarePartiComune()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' The building label follows " -" directly, for example " -C3".
                    adaugaEroare("Avertizare", 1, mesaj & " -" & vect(i), sugestie)
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " -" & vect(i), sugestie)
                Next
            End If
        End If
    End Sub
    Private Function validarePartiComune() As String()
        Dim s(0) As String
        s(0) = "true"
        For Each r As DataRow In _cpfile.Building.Rows
            ' Only buildings with at least one IU row are examined. They are flagged when no
            ' BuildingCommonParts row refers to them.
            If _cpfile.IU.Select("BUILDINGID=" & r("BUILDINGID")).Length > 0 Then
                If _cpfile.BuildingCommonParts.Select("BUILDINGID=" & r("BUILDINGID")).Length <= 0 Then
                    ReDim Preserve s(s.Length)
                    s(0) = "false"
                    s(s.Length - 1) = "C" & r("BUILDNO")
                End If
            End If
        Next
        Return s
    End Function
    Public Sub ERR32()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR32'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR32'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR32'")(0)("Sugestie")

        ' This check yields no ids, so at most one entry is added per run.
        If validareNrConstructii() = False Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts legal buildings on new lands and on existing lands separately and passes only when
    ''' the two totals are equal. With 3 legal buildings on existing lands and 2 on new ones it
    ''' returns False. An empty Land table gives 0 = 0 and passes.
    ''' </summary>
    Private Function validareNrConstructii() As Boolean
        Dim ImmLegalNecadastrat As Integer = 0
        Dim ImmLegalCadastrat As Integer = 0

        For Each p As DataRow In _cpfile.Land.Rows
            If CBool(p("ISNEW")) Then
                ImmLegalNecadastrat = ImmLegalNecadastrat + _cpfile.Building.Select("LANDID=" & p("LANDID") & " AND ISLEGAL=TRUE").Length
            Else
                ImmLegalCadastrat = ImmLegalCadastrat + _cpfile.Building.Select("LANDID=" & p("LANDID") & " AND ISLEGAL=TRUE").Length
            End If
        Next
        If ImmLegalNecadastrat <> ImmLegalCadastrat Then
            Return False
        Else : Return True
        End If
    End Function
    Public Sub ERR33()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR33'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR33'")(0)("Mesaj")
        Dim vect() As String
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR33'")(0)("Sugestie")

        vect = validareIEParceleTeren()

        If vect(0) = "false" Then
            Dim i As Short
            If tipValidare = True Then
                For i = 1 To vect.Length - 1
                    ' Reports one entry per flagged LANDID, using the land name.
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            Else
                For i = 1 To vect.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(vect(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ' 15.02.2016
    Private Function validareIEParceleTeren() As String()
        ' Flags a land that has an address when the INTRAVILAN flag of that address differs from
        ' whether any of the land's parcels is INTRAVILAN. A land with no parcels counts as not
        ' intravilan, so it is flagged only when its address is.
        Dim s(0) As String
        s(0) = "true"
        For Each r As CPXML.LandRow In _cpfile.Land.Rows
            If Not r.IsADDRESSIDNull Then
                Dim intravilan As Boolean
                Dim intravilanTeren As Boolean
                intravilan = False
                ' FindByADDRESSID returns Nothing for an unknown id, and reading INTRAVILAN from
                ' it would then throw.
                intravilanTeren = _cpfile.Address.FindByADDRESSID(r.ADDRESSID).INTRAVILAN
                Dim rows() As DataRow
                rows = _cpfile.Parcel.Select("LANDID=" & r.LANDID)
                For i As Integer = 0 To rows.Length - 1
                    Dim pr As CPXML.ParcelRow = CType(rows(i), CPXML.ParcelRow)
                    If pr.INTRAVILAN = True Then
                        intravilan = True
                    End If
                Next
                ' One intravilan parcel is enough to set intravilan, so a land whose parcels are
                ' mixed matches an intravilan address.
                If intravilan <> intravilanTeren Then
                    ReDim Preserve s(s.Length)
                    s(0) = "false"
                    s(s.Length - 1) = r.LANDID
                End If
            End If
        Next
        Return s
    End Function
End Class
