' Keeps the contents of a fixed-layout binary file in memory and moves it between memory and disk.
' The file holds one header record, then owner, parcel, building and point records, in that order.
' SaveFileToDisk writes the groups in that order and takes each group's length from the header
' counts, not from the arrays. LoadFileFromDisk reads them back the same way and rewrites measured
' areas as numeric text. Both methods use file number 1, so that number must not already be open
' when either is called.
Imports System.Globalization

Public Class OldCP

    Private _filestruct As FileStructure
    Private _Owners() As OwnerStructure
    Private _Parcels() As ParcelStructure
    Private _Buildings() As BuildingStructure
    Private _Points() As PointStructure
    Private _filename As String

    Public Property Filestruct() As FileStructure
        Get
            Return _filestruct
        End Get
        Set(ByVal value As FileStructure)
            _filestruct = value
        End Set
    End Property

    Public Property Owners() As OwnerStructure()
        Get
            Return _Owners
        End Get
        Set(ByVal value As OwnerStructure())
            _Owners = value
        End Set
    End Property

    Public Property Parcels() As ParcelStructure()
        Get
            Return _Parcels
        End Get
        Set(ByVal value As ParcelStructure())
            _Parcels = value
        End Set
    End Property

    Public Property Buildings() As BuildingStructure()
        Get
            Return _Buildings
        End Get
        Set(ByVal value As BuildingStructure())
            _Buildings = value
        End Set
    End Property

    Public Property Points() As PointStructure()
        Get
            Return _Points
        End Get
        Set(ByVal value As PointStructure())
            _Points = value
        End Set
    End Property

    Public Property Filename() As String
        Get
            Return _filename
        End Get
        Set(ByVal value As String)
            _filename = value
        End Set
    End Property

    Public Function SaveFileToDisk() As Boolean
        ' The layout FilePut writes for these structures is the layout FileGet expects in
        ' LoadFileFromDisk, so both methods must handle the groups in the same order.
        FileOpen(1, _filename, OpenMode.Binary)
        Try
            FilePut(1, _filestruct) 'Filestructure
            Dim i As Integer
            ' The bound comes from the header count. If OwnersNumber is larger than the array, the
            ' index error lands in the Catch below. If it is smaller, the remaining elements are
            ' not written. A count of zero gives 0 To -1, so nothing is written.
            For i = 0 To _filestruct.OwnersNumber - 1 'Owners
                Dim CurrentOwner As OwnerStructure = _Owners(i)
                FilePut(1, CurrentOwner)
            Next
            For i = 0 To _filestruct.ParcelsNumber - 1 'Parcels
                Dim CurrentParcel As ParcelStructure = _Parcels(i)
                FilePut(1, CurrentParcel)
            Next
            For i = 0 To _filestruct.BuildingsNumber - 1 'Buildings
                Dim CurrentBuilding As BuildingStructure = _Buildings(i)
                FilePut(1, CurrentBuilding)
            Next
            For i = 0 To _filestruct.PointsNumber - 1 'Points
                Dim CurrentPoint As PointStructure = _Points(i)
                FilePut(1, CurrentPoint)
            Next
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Throw New Exception("Nu s-a putut salva fisierul " & UCase(_filename))
        End Try
    End Function


    Public Function LoadFileFromDisk() As Boolean
        Dim i
        Dim CurrentOwner As OwnerStructure
        Dim CurrentParcel As ParcelStructure
        Dim CurrentBuilding As BuildingStructure
        Dim CurrentPoint As PointStructure
        FileOpen(1, _filename, OpenMode.Binary)

        Try
            ' The header is read first because its counts decide how many records of each group
            ' follow.
            FileGet(1, _filestruct)

            ' The array is resized only for a positive count. After a load with zero owners,
            ' Owners still holds whatever it held before.
            If _filestruct.OwnersNumber > 0 Then ReDim _Owners(_filestruct.OwnersNumber - 1)

            For i = 0 To _filestruct.OwnersNumber - 1
                ' FileGet overwrites the reused structure on each pass. SetValue stores a copy of
                ' the value, so earlier elements are not changed later.
                FileGet(1, CurrentOwner)
                _Owners.SetValue(CurrentOwner, i)
            Next

            If _filestruct.ParcelsNumber > 0 Then ReDim _Parcels(_filestruct.ParcelsNumber - 1)

            For i = 0 To _filestruct.ParcelsNumber - 1
                FileGet(1, CurrentParcel)
                ' A conversion failure affects only this parcel, whose area becomes "0". It does
                ' not make the whole file invalid.
                Try
                    ' With IsAp set, the area is read as a decimal. Under a culture whose group
                    ' separator is "." and decimal separator is ",", "1.234" becomes "1,234" and
                    ' parses to 1.234. That Double is then stored back into the String field as
                    ' "1,234".
                    If _filestruct.IsAp = True Then
                        If InStr(CurrentParcel.MeasuredArea, CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator) > 0 Then
                            CurrentParcel.MeasuredArea = Replace(CurrentParcel.MeasuredArea, CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                        End If
                        CurrentParcel.MeasuredArea = Convert.ToDouble(Replace(Trim(CurrentParcel.MeasuredArea), ".", ","))
                    Else
                        ' Without IsAp, CInt rounds to a whole number. Under the same culture,
                        ' "12,6" becomes 13 and is stored as "13".
                        CurrentParcel.MeasuredArea = CInt(Replace(CurrentParcel.MeasuredArea, ".", ","))
                    End If
                Catch ex As Exception
                    CurrentParcel.MeasuredArea = "0"
                End Try
                _Parcels.SetValue(CurrentParcel, i)
            Next

            If _filestruct.BuildingsNumber > 0 Then ReDim _Buildings(_filestruct.BuildingsNumber - 1)

            For i = 0 To _filestruct.BuildingsNumber - 1
                FileGet(1, CurrentBuilding)
                Try
                    If _filestruct.IsAp = True Then
                        If InStr(CurrentBuilding.MeasuredArea, CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator) > 0 Then
                            CurrentBuilding.MeasuredArea = Replace(CurrentBuilding.MeasuredArea, CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                        End If
                        CurrentBuilding.MeasuredArea = Convert.ToDouble(Replace(Trim(CurrentBuilding.MeasuredArea), ".", ","))
                    Else
                        CurrentBuilding.MeasuredArea = CInt(Replace(CurrentBuilding.MeasuredArea, ".", ","))
                    End If
                Catch ex As Exception
                    CurrentBuilding.MeasuredArea = "0"
                End Try
                _Buildings.SetValue(CurrentBuilding, i)
            Next

            If _filestruct.PointsNumber > 0 Then ReDim _Points(_filestruct.PointsNumber - 1)

            For i = 0 To _filestruct.PointsNumber - 1
                FileGet(1, CurrentPoint)
                _Points.SetValue(CurrentPoint, i)
            Next
            FileClose(1)
            Return True
        Catch ex As Exception
            MsgBox("FISIERUL ESTE INVALID. NU PUTETI CONTINUA VALIDAREA", MsgBoxStyle.Critical, "Eroare")
            FileClose(1)
            Return False
        End Try
    End Function


    Public Structure FileStructure
        ''' <summary>
        ''' Only FileHeader has a fixed width: two characters, both for VB file I/O and for
        ''' marshalling. The other strings have no fixed length.
        ''' </summary>
        <VBFixedString(2), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, sizeconst:=2)> Public FileHeader As String
        Public Version As String
        Public CadastralNumber As String
        Public CadastralOperationType As String
        Public SIRUTA As Integer
        Public IE As Byte
        Public StreetType As String
        Public StreetName As String
        Public StreetNo As String
        Public BuildNo As String
        Public EntranceNo As String
        Public TarlaNo As String
        Public ParcelNo As String
        Public FloorNo As String
        Public ApartmentNo As String
        Public DistrictType As String
        Public DistrictName As String
        Public AddressDescription As String
        ''' <summary>
        ''' This flag selects decimal or whole-number handling of measured areas in
        ''' LoadFileFromDisk.
        ''' </summary>
        Public IsAp As Boolean
        ''' <summary>
        ''' These Short counts set how many records of each group are read and written. The arrays
        ''' are expected to match them before saving.
        ''' </summary>
        Public OwnersNumber As Short
        Public ParcelsNumber As Short
        Public BuildingsNumber As Short
        Public PointsNumber As Short
        Public TotalParcelsLarea As String
        Public TotalParcelsMarea As String
        Public TotalBuildingsLarea As String
        Public TotalBuildingsMarea As String
        Public SurveyorName As String
        Public SurveyorLicense As String
        Public Status As String
        Public Comment1 As String
        Public Comment2 As String
    End Structure

    Public Structure OwnerStructure
        Public LastName As String
        Public FirstName As String
    End Structure

    Public Structure ParcelStructure
        Dim No As Short
        Dim LandUse As String
        Dim LandDestination As String
        ''' <summary>
        ''' The area is kept as text, and LoadFileFromDisk replaces it with the text of the
        ''' converted number.
        ''' </summary>
        Dim MeasuredArea As String
        Dim QualityClass As String
        Dim LocalityZone As String
        Dim Comments As String
    End Structure

    Public Structure BuildingStructure
        Dim No As String
        Dim Description As String
        Dim MeasuredArea As String
        Dim BuildDestination As String
        Dim Comments As String
    End Structure

    Public Structure PointStructure
        Dim No As String
        Dim Name As String
        ''' <summary>
        ''' Coordinates are copied as Double values with no conversion on load.
        ''' </summary>
        Dim X As Double
        Dim Y As Double
    End Structure

End Class
