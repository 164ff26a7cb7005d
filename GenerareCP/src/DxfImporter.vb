''' <summary>
''' Reads a DXF text file as pairs of lines, a group code and its value, and turns the polylines in
''' its ENTITIES section into polygon entities with their layer names. ImportDXF drives the parse,
''' taking each pair from ReadCodes and using flags to track whether it is inside an LWPOLYLINE, a
''' POLYLINE header or one of its VERTEX records. A polyline's points are gathered until the next
''' record or the end of the section, and the polyline is kept only if it is closed. DXFFileName
''' must be set before ImportDXF runs, and the result is read afterwards through DXFEntities.
''' </summary>
Public Class DXFImport

    ''' <summary>
    ''' Raised once the file has opened, before the first pair is read; not raised when opening
    ''' fails.
    ''' </summary>
    Public Event StartImport()
    ''' <summary>
    ''' Raised after the read loop ends, before the reader is closed; an exception from ReadCodes
    ''' leaves the method without it.
    ''' </summary>
    Public Event StopImport()
    ''' <summary>
    ''' Raised as a polygon is added to the result, so a listener can follow progress.
    ''' </summary>
    Public Event Importing()

    ''' <summary>
    ''' Path opened by ImportDXF; set through DXFFileName.
    ''' </summary>
    Private val_Filename As String
    ' dxf entities
    Dim m_Entities As New DXFEntities
    ''' <summary>
    ''' Collection exposed by the DXFEntities property; at the end of an import it is pointed at the
    ''' same object as m_Entities, so both fields share one list rather than copies.
    ''' </summary>
    Private m_dxfentities As New DXFEntities

    ''' <summary>
    ''' Decimal separator that format_number puts in place of the period.
    ''' </summary>
    Private sDecimal As String

    ' read teh dxf file and the entities
    Public Sub ImportDXF()
        Dim codes As String()
        Dim isClosed, inLwPolyline As Boolean
        ' Entity, point list and polygon for the current polyline; a fresh set is created whenever
        ' an LWPOLYLINE or POLYLINE starts, so an entity already added is not overwritten.
        Dim oDxfEntity As New DXFEntity
        Dim inEntities, inPolyline As Boolean
        Dim IsVertex As Boolean
        Dim points As New PointsGDI
        Dim shape As New PolygonGDI
        Dim polypoint As New PointGDI
        ' Running point number, reset to zero at each new polyline, so the first X of a polyline
        ' gives point No 1.
        Dim nrPunct As Object

        Dim sr As System.IO.StreamReader
        Try
            ' If the file cannot be opened, the message is shown and the import ends with no
            ' events, leaving DXFEntities as it was.
            sr = New System.IO.StreamReader(val_Filename)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Informatie")
            Exit Sub
        End Try
        'read the file
        inEntities = False
        inPolyline = False
        inLwPolyline = False
        IsVertex = False
        nrPunct = 0

        RaiseEvent StartImport()

        Do

            codes = ReadCodes(sr)
            ' Other sections are skipped because inEntities stays False until 2/ENTITIES directly
            ' follows 0/SECTION; the pair after SECTION is consumed here either way.
            If codes(0) = "0" And codes(1) = "SECTION" Then
                codes = ReadCodes(sr)
                If codes(0) = "2" And codes(1) = "ENTITIES" Then
                    inEntities = True
                End If
            Else
                If inEntities Then

                    Select Case codes(0)


                        ' Group code 0 starts a new record, so any polyline still open is finished
                        ' here before a new one replaces it.
                        Case "0"
                            'New object


                            If codes(1) = "LWPOLYLINE" Then
                                If inPolyline Then
                                    'close the previous drawing
                                    inPolyline = False
                                    IsVertex = False
                                    ' Finishing rule used in every branch below: a closed polyline
                                    ' gets its first point appended again, so corners
                                    ' (0,0),(10,0),(10,10),(0,10) become five points ending at
                                    ' (0,0); an open one is kept only with more than two points
                                    ' and its last point equal to its first, otherwise it is
                                    ' dropped.
                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If
                                    End If
                                ElseIf inLwPolyline Then
                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                        RaiseEvent Importing()
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If
                                    End If
                                End If


                                'open new polyline
                                nrPunct = 0
                                ' isClosed is not reset here; it keeps the previous polyline's
                                ' value until this polyline's group 70 arrives.
                                inLwPolyline = True
                                oDxfEntity = New DXFEntity
                                points = New PointsGDI
                                shape = New PolygonGDI


                            ElseIf codes(1) = "POLYLINE" Then
                                'polyline found
                                If inPolyline Then
                                    IsVertex = False
                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                        RaiseEvent Importing()
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If
                                    End If
                                ElseIf inLwPolyline Then
                                    inLwPolyline = False
                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                        RaiseEvent Importing()
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If
                                    End If
                                End If


                                nrPunct = 0
                                ' Until a VERTEX record, codes 8 and 70 belong to the POLYLINE
                                ' header, and its 10/20 point is ignored because IsVertex is still
                                ' False.
                                inPolyline = True
                                points = New PointsGDI
                                shape = New PolygonGDI
                                oDxfEntity = New DXFEntity
                            ElseIf codes(1) = "VERTEX" Then
                                If inPolyline Then
                                    ' Coordinates are collected only from here on; each VERTEX
                                    ' record adds its own 10/20 pair, and IsVertex stays True
                                    ' until a non-VERTEX record ends the sequence.
                                    IsVertex = True
                                End If

                            ElseIf codes(1) = "ENDSEC" Then
                                'end section
                                If inLwPolyline Or (inPolyline And IsVertex) Then
                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                        RaiseEvent Importing()
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If

                                    End If
                                End If

                                ' Publishes the result and stops reading at the end of the
                                ' ENTITIES section, so nothing later in the file is read.
                                Me.DXFEntities = m_Entities
                                Exit Do
                            Else
                                ' Any other record, such as SEQEND after the vertices or an
                                ' unrelated entity like LINE, finishes the open polyline and
                                ' clears all three flags, so later codes are ignored until the
                                ' next polyline starts.
                                If inLwPolyline Or (inPolyline And IsVertex) Then

                                    If isClosed Then
                                        points.Add(points(0))
                                        shape.Points = points
                                        oDxfEntity.Polygon = shape
                                        m_Entities.Add(oDxfEntity)
                                        RaiseEvent Importing()
                                    Else
                                        If points(0).X = points(points.Count - 1).X And points(0).Y = points(points.Count - 1).Y And (points.Count > 2) Then
                                            shape.Points = points
                                            oDxfEntity.Polygon = shape
                                            m_Entities.Add(oDxfEntity)
                                            RaiseEvent Importing()
                                        End If

                                    End If


                                    inPolyline = False
                                    inLwPolyline = False
                                    IsVertex = False
                                End If

                            End If
                        Case "8"
                            ' For a POLYLINE only the header's layer is taken; layer codes on
                            ' VERTEX records are ignored.
                            If inLwPolyline Or (inPolyline And Not IsVertex) Then
                                'layer name
                                oDxfEntity.LayerName = codes(1)
                            End If
                        Case "10"
                            ' x coordinate
                            If inLwPolyline Or (inPolyline And IsVertex) Then
                                ' A point is created on the X code and added to the list only on
                                ' the following Y code, so each pair must arrive as 10 then 20;
                                ' Val reads a period as the decimal separator whatever the
                                ' culture.
                                nrPunct = nrPunct + 1
                                polypoint = New PointGDI
                                polypoint.No = nrPunct
                                polypoint.X = Val(codes(1))
                            End If
                        Case "20"
                            ' y coordinate
                            If inLwPolyline Or (inPolyline And IsVertex) Then
                                polypoint.Y = Val(codes(1))
                                points.Add(polypoint)
                            End If
                        Case "70"
                            ' open or closed: bit 1, whatever other bits (e.g. 128) are set with it
                            If inLwPolyline And codes(1) Mod 2 = 1 Then
                                isClosed = True
                            ElseIf inLwPolyline And codes(1) Mod 2 = 0 Then
                                isClosed = False
                            End If
                            ' Only the POLYLINE header's 70 counts; the 70 flags on VERTEX records
                            ' are skipped because IsVertex is True there.
                            If inPolyline And Not IsVertex And codes(1) Mod 2 = 1 Then
                                isClosed = True
                            ElseIf inPolyline And Not IsVertex And codes(1) Mod 2 = 0 Then
                                isClosed = False
                            End If
                    End Select
                End If
            End If

        Loop While Not sr Is Nothing AndAlso Not sr.EndOfStream

        RaiseEvent StopImport()
        sr.Close()
        ' Also covers a file that ends without ENDSEC, where the assignment inside the loop is
        ' never reached; a polyline still open at that point is not added. ImportDXF never clears
        ' m_Entities, so a second call on the same instance appends to the earlier results.
        m_dxfentities = m_Entities

    End Sub

    ''' <summary>
    ''' Returns a two-element array: the group code from the first line, trimmed because DXF pads
    ''' codes with spaces, and the value from the second line unchanged. At end of file ReadLine
    ''' gives Nothing, which Trim turns into an empty string. A read error is rethrown as a plain
    ''' Exception carrying only the original message.
    ''' </summary>
    Private Function ReadCodes(ByVal sr As System.IO.StreamReader) As String()
        Dim codes(1) As String
        Dim code, value As String
        Try
            code = sr.ReadLine
            value = sr.ReadLine
            codes(0) = Trim(code)
            codes(1) = value
            Return codes
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Setting this replaces only the reference held here; m_Entities is unchanged, and later
    ''' imports keep adding to it.
    ''' </summary>
    Public Property DXFEntities() As DXFEntities
        Get
            Return m_dxfentities
        End Get
        Set(ByVal Value As DXFEntities)
            m_dxfentities = Value
        End Set
    End Property

    ''' <summary>
    ''' Used only when ImportDXF opens the file, so it must be set before that call.
    ''' </summary>
    Public Property DXFFileName() As String
        Get
            Return val_Filename
        End Get
        Set(ByVal Value As String)
            val_Filename = Value
        End Set
    End Property

    ''' <summary>
    ''' Replaces each period with sDecimal and returns the text through an implicit conversion to
    ''' Double, which parses it with the current culture's rules.
    ''' </summary>
    Private Function format_number(ByVal number As String) As Double
        Dim val1 As String
        val1 = Replace(number, ".", sDecimal)
        format_number = val1
    End Function
End Class

'DXF entity
Public Class DXFEntity

    Private _layername As String
    ''' <summary>
    ''' Created with the entity, so Polygon is not Nothing until a caller sets it that way.
    ''' </summary>
    Private _polygon As New PolygonGDI

    Public Property LayerName() As String
        Get
            Return _layername
        End Get
        Set(ByVal Value As String)
            _layername = Value
        End Set
    End Property

    Public Property Polygon() As PolygonGDI
        Get
            Return _polygon
        End Get
        Set(ByVal Value As PolygonGDI)
            _polygon = Value
        End Set
    End Property

End Class

'DXF Entities
Public Class DXFEntities

    ''' <summary>
    ''' Untyped backing list; Item converts each element back to DXFEntity when it is read.
    ''' </summary>
    Private _list As New ArrayList

    ''' <summary>
    ''' Returns the index the item was stored at, which equals the count before the call.
    ''' </summary>
    Public Function Add(ByVal item As DXFEntity) As Integer
        Add = _list.Add(item)
    End Function

    Default Public Property Item(ByVal index As Integer) As DXFEntity
        Get
            Return _list.Item(index)
        End Get
        Set(ByVal Value As DXFEntity)
            _list.Item(index) = Value
        End Set
    End Property

    Public Function Count() As Integer
        Count = _list.Count
    End Function

    ''' <summary>
    ''' Removes only the first matching element and does nothing if none matches; DXFEntity does not
    ''' override Equals, so matching is by reference.
    ''' </summary>
    Public Sub Remove(ByVal item As DXFEntity)
        _list.Remove(item)
    End Sub

    ''' <summary>
    ''' An index outside 0 to Count-1 makes the ArrayList raise ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' Clears the list in place, so every holder of this same object, such as the importer's
    ''' m_Entities after an import, sees it empty too.
    ''' </summary>
    Public Sub RemoveAll()
        _list.Clear()
    End Sub
End Class
