' Writes a text DXF drawing in which each item goes out as a group-code line followed by a value
' line, for example 8 and then the layer name. A caller sets Filename and calls StartDXF to open
' the shared writer. Layer tables go between StartTablesSectionDXF and EndSectionDXF, and entities
' go between StartEntitiesSectionDXF and EndSectionDXF. EndDXF writes the EOF marker and closes
' the writer. CenterofPolygon writes nothing; it computes a bounding-box center from coordinate
' lists.
Imports System.IO

Public Class DXFExport
    ''' <summary>
    ''' StartDXF opens this writer and EndDXF closes it. Every write method uses it, so calling one
    ''' before StartDXF throws because the writer is still Nothing.
    ''' </summary>
    Dim _file As StreamWriter
    Dim _filename As String


    Public Property Filename() As String
        Get
            Return _filename
        End Get
        Set(ByVal Value As String)
            _filename = Value
        End Set
    End Property

    Sub StartDXF()
        ' A StreamWriter on a path creates the file, or overwrites a file that already exists.
        _file = New StreamWriter(_filename)
    End Sub

    Sub EndDXF()
        _file.WriteLine(0)
        ' Write rather than WriteLine leaves no line break after the closing EOF.
        _file.Write("EOF")
        _file.Close()
    End Sub

    Sub StartTablesSectionDXF()
        _file.WriteLine(0)
        _file.WriteLine("SECTION")
        _file.WriteLine(2)
        _file.WriteLine("TABLES")
    End Sub

    Sub StartEntitiesSectionDXF()
        _file.WriteLine(0)
        _file.WriteLine("SECTION")
        _file.WriteLine(2)
        _file.WriteLine("ENTITIES")
    End Sub

    Sub EndSectionDXF()
        _file.WriteLine(0)
        _file.WriteLine("ENDSEC")
    End Sub

    ''' <summary>
    ''' Each call writes a complete LAYER table holding one entry (70 = 1 is the entry count), so
    ''' several layers make several separate tables. Group 62 holds the color number and 6 the
    ''' linetype.
    ''' </summary>
    Sub WriteNewLayerDXF(ByVal layername As String, ByVal color As Integer)
        _file.WriteLine(0)
        _file.WriteLine("TABLE")
        _file.WriteLine(2)
        _file.WriteLine("LAYER")
        _file.WriteLine(70)
        _file.WriteLine(1)
        _file.WriteLine(0)
        _file.WriteLine("LAYER")
        _file.WriteLine(2)
        _file.WriteLine(layername)
        _file.WriteLine(70)
        _file.WriteLine(0)
        _file.WriteLine(62)
        _file.WriteLine(color)
        _file.WriteLine(6)
        _file.WriteLine("Continuous")
        _file.WriteLine(0)
        _file.WriteLine("ENDTAB")
    End Sub

    Sub WriteLineDXF(ByVal x1 As String, ByVal y1 As String, ByVal x2 As String, ByVal y2 As String, ByVal layername As String)
        ' A value such as 12,75, formatted in a comma-decimal culture, becomes 12.75, and input
        ' that already has a period is unchanged. Groups 10/20/30 hold the start point and
        ' 11/21/31 the end point, with Z fixed at zero.
        x1 = Replace(x1, ",", ".")
        y1 = Replace(y1, ",", ".")
        x2 = Replace(x2, ",", ".")
        y2 = Replace(y2, ",", ".")
        _file.WriteLine(0)
        _file.WriteLine("LINE")
        _file.WriteLine(8)
        _file.WriteLine(layername)
        _file.WriteLine(10)
        _file.WriteLine(x1)
        _file.WriteLine(20)
        _file.WriteLine(y1)
        _file.WriteLine(30)
        _file.WriteLine(0.0)
        _file.WriteLine(11)
        _file.WriteLine(x2)
        _file.WriteLine(21)
        _file.WriteLine(y2)
        _file.WriteLine(31)
        _file.WriteLine(0.0)
    End Sub

    Sub WriteCircleDXF(ByVal x As String, ByVal y As String, ByVal radius As Double, ByVal layername As String)
        x = Replace(x, ",", ".")
        y = Replace(y, ",", ".")
        ' CType formats the Double in the current culture, so 2.5 may come out as 2,5; it is then
        ' turned into 2.5 like the coordinates and written under group 40.
        Dim radiustext As String = Replace(CType(radius, String), ",", ".")
        _file.WriteLine(0)
        _file.WriteLine("CIRCLE")
        _file.WriteLine(8)
        _file.WriteLine(layername)
        _file.WriteLine(10)
        _file.WriteLine(x)
        _file.WriteLine(20)
        _file.WriteLine(y)
        _file.WriteLine(30)
        _file.WriteLine(0.0)
        _file.WriteLine(40)
        _file.WriteLine(radiustext)
    End Sub

    Sub WritePolylineDXF(ByVal x As ArrayList, ByVal y As ArrayList, ByVal closed As Boolean, ByVal layername As String, ByVal color As Integer)
        ' The ArrayLists are rewritten in place, so the caller's elements come back with periods.
        ' y must hold at least as many items as x.
        For i As Integer = 0 To x.Count - 1
            x(i) = Replace(x(i), ",", ".")
            y(i) = Replace(y(i), ",", ".")
        Next
        _file.WriteLine(0)
        _file.WriteLine("POLYLINE")
        _file.WriteLine(8)
        _file.WriteLine(layername)
        _file.WriteLine(62)
        _file.WriteLine(color)
        ' 66 = 1 announces that VERTEX entities follow. The polyline's own 10/20/30 point is a
        ' zero placeholder, and SEQEND ends the vertex list.
        _file.WriteLine(66)
        _file.WriteLine(1)
        _file.WriteLine(10)
        _file.WriteLine(0)
        _file.WriteLine(20)
        _file.WriteLine(0)
        _file.WriteLine(30)
        _file.WriteLine(0)
        For i As Integer = 0 To x.Count - 1
            _file.WriteLine(0)
            _file.WriteLine("VERTEX")
            _file.WriteLine(8)
            _file.WriteLine(layername)
            _file.WriteLine(10)
            _file.WriteLine(x(i))
            _file.WriteLine(20)
            _file.WriteLine(y(i))
            _file.WriteLine(30)
            _file.WriteLine(0)
        Next
        ' A closed outline repeats the first vertex at the end. With closed set and an empty x
        ' list, x(0) throws.
        If closed Then
            _file.WriteLine(0)
            _file.WriteLine("VERTEX")
            _file.WriteLine(8)
            _file.WriteLine(layername)
            _file.WriteLine(10)
            _file.WriteLine(x(0))
            _file.WriteLine(20)
            _file.WriteLine(y(0))
            _file.WriteLine(30)
            _file.WriteLine(0)
        End If
        _file.WriteLine(0)
        _file.WriteLine("SEQEND")

    End Sub

    ''' <summary>
    ''' Uses text style STANDARD, with the height under 40 and the string under 1.
    ''' </summary>
    Sub WriteTextDXF(ByVal x As String, ByVal y As String, ByVal height As String, ByVal valuetext As String, ByVal layername As String, ByVal color As Integer)
        x = Replace(x, ",", ".")
        y = Replace(y, ",", ".")
        height = Replace(height, ",", ".")
        _file.WriteLine(0)
        _file.WriteLine("TEXT")
        _file.WriteLine(8)
        _file.WriteLine(layername)
        _file.WriteLine(7)
        _file.WriteLine("STANDARD")
        _file.WriteLine(6)
        _file.WriteLine("CONTINUOUS")
        _file.WriteLine(10)
        _file.WriteLine(x)
        _file.WriteLine(20)
        _file.WriteLine(y)
        _file.WriteLine(30)
        _file.WriteLine(0)
        _file.WriteLine(40)
        _file.WriteLine(height)
        _file.WriteLine(1)
        _file.WriteLine(valuetext)
        _file.WriteLine(62)
        _file.WriteLine(color)

    End Sub

    ''' <summary>
    ''' Gives the center of the bounding box, not the area centroid: for x values 2, 8 and 5, xc is
    ''' 5. An empty x list gives 0, 0.
    ''' </summary>
    Sub CenterofPolygon(ByVal x As ArrayList, ByVal y As ArrayList, ByRef xc As Double, ByRef yc As Double)
        If x.Count > 0 Then
            ' Swapping the current culture's group separator for its decimal separator lets a
            ' period-decimal string parse as a number. For example, 12.75 becomes 12,75 in a
            ' culture that uses a comma for decimals. The list elements are rewritten in place.
            x(0) = Replace(x(0), System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
            y(0) = Replace(y(0), System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
            Dim xmin As Double = x(0)
            Dim xmax As Double = x(0)
            Dim ymin As Double = y(0)
            Dim ymax As Double = y(0)
            For i As Integer = 1 To x.Count - 1
                x(i) = Replace(x(i), System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                y(i) = Replace(y(i), System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator, System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
                ' The Else is enough because xmin never exceeds xmax, so a value below xmin cannot
                ' also lie above xmax.
                If x(i) < xmin Then
                    xmin = x(i)
                Else
                    If x(i) > xmax Then
                        xmax = x(i)
                    End If
                End If
                If y(i) < ymin Then
                    ymin = y(i)
                Else
                    If y(i) > ymax Then
                        ymax = y(i)
                    End If
                End If
            Next
            xc = (xmax + xmin) / 2
            yc = (ymax + ymin) / 2
        Else
            xc = 0
            yc = 0
        End If
    End Sub
End Class
