' Runs consistency checks on the land, parcel, building and point tables of _cpfile and turns each
' failure into an entry through adaugaEroare. Each public ERRnn routine reads TipValidare, Mesaj
' and Sugestie from the fValidariCp.Validari row whose CodValidare matches its own code, then
' calls one private validare function. It reports a warning ("Avertizare", 1) when TipValidare is
' True and an error ("Eroare", 0) otherwise. Most validators return a string array whose element 0
' is "true" or "false", followed either by one LANDID per failing land or by pairs of LANDID and a
' "C"-prefixed building number. ExtractImmNamefromList turns each LANDID back into the NUMAR_TIP
' label held in frmMain.lstImmovables, so messages only name an immovable when that list has a
' matching ID.
Imports NetTopologySuite.Geometries
Imports NetTopologySuite.Operation.Valid
Imports NetTopologySuite.Algorithm

Partial Public Class frmSalvare
    Inherits System.Windows.Forms.Form

    Public Sub ERR10()
        ' Select(...)(0) expects a Validari row for ERR10 to exist; with no matching row, indexing
        ' the empty result throws. The same row is looked up once per column read.
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR10'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR10'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR10'")(0)("Sugestie")
        ' The result is read in the same layout as validareAdresaCladire: a flag at index 0, then
        ' pairs of LANDID and building label.
        Dim areerr As String() = validareCoordonateCladire(False)
        If areerr(0) = "false" Then
            If tipValidare = True Then
                ' Step 2 walks the pairs, with areerr(i) as the LANDID and areerr(i+1) as the
                ' label. For {"false","7","C1"} one message is added, ending in " (C1 din "
                ' followed by the NUMAR_TIP of land 7.
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    Public Sub ERR11()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR11'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR11'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR11'")(0)("Sugestie")
        ' Single-entry layout: each element after index 0 is one LANDID, so the loops below step
        ' by 1.
        Dim areerr As String() = validareAdresaTeren()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Collects the LANDID of every Land row whose ADDRESSID is null; with no such row it returns
    ''' {"true"}.
    ''' </summary>
    Private Function validareAdresaTeren() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        For Each r As DataRow In _cpfile.Land.Rows
            If IsDBNull(r("ADDRESSID")) Then
                ' ReDim with an upper bound equal to the current length grows the array by one
                ' slot. For example, length 1 becomes 2 and the LANDID goes to index 1.
                ReDim Preserve areerr(areerr.Length)
                areerr(0) = "false"
                areerr(areerr.Length - 1) = r("LANDID")
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR12()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR12'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR12'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR12'")(0)("Sugestie")
        Dim areerr As String() = validareAdresaCladire()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Linear search over the list items. It returns a single space when no item's ID matches, so
    ''' the caller's message still formats.
    ''' </summary>
    Private Function ExtractImmNamefromList(landid As Integer) As String
        For Each i As DataRowView In frmMain.lstImmovables.Items
            If CInt(i("ID")) = landid Then
                Return i("NUMAR_TIP")
            End If
        Next
        Return " "
    End Function
    ''' <summary>
    ''' Builds the flag plus (LANDID, "C" &amp; BUILDNO) pairs for each Building row lacking an
    ''' ADDRESSID. With no buildings it returns {"true"} straight away.
    ''' </summary>
    Private Function validareAdresaCladire() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        If _cpfile.Building.Rows.Count <= 0 Then Return areerr
        For Each r As DataRow In _cpfile.Building.Rows
            If IsDBNull(r("ADDRESSID")) Then
                ' An upper bound of length+1 adds two slots. From length 1 to 3, the LANDID goes
                ' to index 1 and the label to index 2, the order ERR12 reads them in.
                ReDim Preserve areerr(areerr.Length + 1)
                areerr(0) = "false"
                areerr(areerr.Length - 1) = "C" & r("BUILDNO")
                areerr(areerr.Length - 2) = r("LANDID")
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR13()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR13'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR13'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR13'")(0)("Sugestie")
        ' Single-entry layout from validareExistentaParcele: one LANDID per land with no parcel.
        Dim areerr As String() = validareExistentaParcele()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Flags each land that has no Parcel row carrying its LANDID.
    ''' </summary>
    Private Function validareExistentaParcele() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        For Each r As DataRow In _cpfile.Land
            ' The filter is built by concatenating the raw LANDID value, so it relies on LANDID
            ' being numeric. Zero matching parcels marks the land.
            If _cpfile.Parcel.Select("LANDID=" & r("LANDID")).Length <= 0 Then
                ReDim Preserve areerr(areerr.Length)
                areerr(0) = "false"
                areerr(areerr.Length - 1) = r("LANDID")
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR14()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR14'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR14'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR14'")(0)("Sugestie")
        Dim areerr As String() = validareDateConstructii()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Avertizare", 1, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1 Step 2
                    adaugaEroare("Eroare", 0, mesaj & " (" & areerr(i + 1) & " din " & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same pair layout as validareAdresaCladire and flags buildings whose
    ''' BUILDINGDESTINATION is null.
    ''' </summary>
    Private Function validareDateConstructii() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        For Each r As DataRow In _cpfile.Building
            If IsDBNull(r("BUILDINGDESTINATION")) Then
                ReDim Preserve areerr(areerr.Length + 1)
                areerr(0) = "false"
                areerr(areerr.Length - 1) = "C" & r("BUILDNO")
                areerr(areerr.Length - 2) = r("LANDID")
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR15()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR15'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR15'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR15'")(0)("Sugestie")
        ' Single-entry layout: one LANDID per land whose parcel areas do not add up.
        Dim areerr As String() = validareParceleTeren()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks that a land's parcel MEASUREDAREA values add up to the land's own MEASUREDAREA within
    ''' 1.
    ''' </summary>
    Private Function validareParceleTeren() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        For Each r As DataRow In _cpfile.Land
            ' Only lands with at least three Points rows under their LANDID are checked; lands
            ' with fewer points are skipped entirely.
            If _cpfile.Points.Select("IMMOVABLEID=" & r("LANDID")).Length >= 3 Then
                Dim aria As Double = 0
                For Each pp As DataRow In _cpfile.Parcel.Select("LANDID=" & r("LANDID"))
                    ' Parcels with a null area add nothing to the sum.
                    If Not IsDBNull(pp("MEASUREDAREA")) Then
                        aria += pp("MEASUREDAREA")
                    End If
                Next
                ' The tolerance is ±1. Land 500 with parcels 300 and 198.5 sums to 498.5, outside
                ' 499..501, so it is flagged; a sum of 499.2 would pass. A null land area skips
                ' the check.
                If Not IsDBNull(r("MEASUREDAREA")) AndAlso Not (aria <= r("MEASUREDAREA") + 1 And aria >= r("MEASUREDAREA") - 1) Then
                    ReDim Preserve areerr(areerr.Length)
                    areerr(0) = "false"
                    areerr(areerr.Length - 1) = r("LANDID")
                End If
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR16()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR16'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR16'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR16'")(0)("Sugestie")
        ' Single-entry layout: one LANDID per land whose buildings exceed its area.
        Dim areerr As String() = validareConstructiiTeren()
        If areerr(0) = "false" Then
            If tipValidare = True Then
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Avertizare", 1, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            Else
                For i As Int16 = 1 To areerr.Length - 1
                    adaugaEroare("Eroare", 0, mesaj & " (" & ExtractImmNamefromList(Int(areerr(i))) & ")", sugestie)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums the MEASUREDAREA of buildings on each land that has at least three points and flags the
    ''' land when that total is larger than the land's area.
    ''' </summary>
    Private Function validareConstructiiTeren() As String()
        Dim areerr(0) As String
        areerr(0) = "true"
        For Each r As DataRow In _cpfile.Land
            If _cpfile.Points.Select("IMMOVABLEID=" & r("LANDID")).Length >= 3 Then
                Dim aria As Double = 0
                For Each pp As DataRow In _cpfile.Building.Select("LANDID=" & r("LANDID"))
                    If Not IsDBNull(pp("MEASUREDAREA")) Then
                        aria += pp("MEASUREDAREA")
                    End If
                Next
                ' This check is one-sided with no tolerance. Land 200 with buildings 120 and 90
                ' sums to 210 and is flagged, while any total up to 200 passes. A null land area
                ' skips the check.
                If Not IsDBNull(r("MEASUREDAREA")) AndAlso aria > r("MEASUREDAREA") Then
                    ReDim Preserve areerr(areerr.Length)
                    areerr(0) = "false"
                    areerr(areerr.Length - 1) = r("LANDID")
                End If
            End If
        Next
        Return areerr
    End Function
    Public Sub ERR17()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR17'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR17'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR17'")(0)("Sugestie")
        Dim info As String = ""
        ' info is filled only when the check fails and is appended straight after Mesaj.
        If validareSupNoiCuVechi(info) = False Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj & info, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj & info, sugestie)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Compares the total MEASUREDAREA of lands with ISNEW true against that of the other lands;
    ''' null areas are left out of both totals.
    ''' </summary>
    Private Function validareSupNoiCuVechi(ByRef info As String) As Boolean
        Dim telnou As Double = 0
        Dim telvechi As Double = 0
        For Each r As DataRow In _cpfile.Land.Rows
            If r("ISNEW") Then
                If Not IsDBNull(r("MEASUREDAREA")) Then telnou += r("MEASUREDAREA")
            Else
                If Not IsDBNull(r("MEASUREDAREA")) Then telvechi += r("MEASUREDAREA")
            End If
        Next
        ' Fails when the two totals differ by more than 1. New 1000 against old 1001.5 fails, and
        ' against 1000.8 passes.
        If Not (telnou >= telvechi - 1 And telnou <= telvechi + 1) Or Not (telvechi >= telnou - 1 And telvechi <= telnou + 1) Then
            ' Gives both totals in square metres, for example " (Imobile noi = 1000mp; Imobile
            ' vechi = 1001.5mp)".
            info = " (Imobile noi = " & telnou & "mp; Imobile vechi = " & telvechi & "mp)"
            Return False
        End If
        Return True
    End Function
    Public Sub ERR18()
        Dim tipValidare As Boolean = fValidariCp.Validari.Select("CodValidare='ERR18'")(0)("TipValidare")
        Dim mesaj As String = fValidariCp.Validari.Select("CodValidare='ERR18'")(0)("Mesaj")
        Dim sugestie As String = fValidariCp.Validari.Select("CodValidare='ERR18'")(0)("Sugestie")
        ' validareUAT returns only pass or fail, so the message carries no per-immovable detail.
        If validareUAT() = False Then
            If tipValidare = True Then
                adaugaEroare("Avertizare", 1, mesaj, sugestie)
            Else
                adaugaEroare("Eroare", 0, mesaj, sugestie)
            End If
        End If
    End Sub
End Class
