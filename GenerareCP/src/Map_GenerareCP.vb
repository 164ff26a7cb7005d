' Map overlay objects for a GDI+ map control: points, text labels and error markers, plus one
' collection type for each. Each item stores world coordinates and converts them to screen pixels
' through MapControl.Transform, using the view's top-left and bottom-right corners. It tests
' whether the mouse hits it by building a GraphicsPath and calling IsVisible. The label and error
' collections draw by looping over their items and passing their own stored corners to each item's
' Draw. A label's highlight state is set only by its Focused call and then read by its Draw, while
' an error marker runs its own hit test inside Draw.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Public Class PointsGDI
    Inherits ArrayList
    Private _list As ArrayList = New ArrayList()

    ''' <summary>
    ''' Gives the same number as Count, read straight from the inner list.
    ''' </summary>
    Public Function PointsCount() As Integer
        Return _list.Count
    End Function
    Public Sub RemoveAll()
        _list.Clear()
    End Sub

    ''' <summary>
    ''' Returns the index that the item got in the inner list, as ArrayList.Add does.
    ''' </summary>
    Public Overrides Function Add(ByVal value As Object) As Integer
        Return _list.Add(value)
    End Function

    Default Public Overrides Property Item(ByVal index As Integer) As Object
        Get
            Return (_list(index))
        End Get
        Set(ByVal Value As Object)
            _list(index) = Value
        End Set
    End Property

    Public Overrides ReadOnly Property Count() As Integer
        Get
            Return _list.Count
        End Get
    End Property


    Public Overrides Sub Remove(ByVal value As Object)
        _list.Remove(value)
    End Sub


    Public Overrides Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub

    Public Overrides Sub Clear()
        _list.Clear()
    End Sub

End Class
''' <summary>
''' A numbered point in world coordinates. X and Y are kept both as Double and as a single-precision
''' PointF copy.
''' </summary>
Public Class PointGDI
    ''' <summary>
    ''' Mirror of X and Y kept by their setters. IsEmpty reads it, so a point at (0,0) counts as
    ''' empty.
    ''' </summary>
    Private _Point As PointF
    Private _Number As String
    Private _x As Double
    Private _y As Double

    Public Sub New()

    End Sub
    Public Sub New(ByVal No As String, ByVal x As Double, ByVal y As Double)
        Me.No = No
        Me.X = x
        Me.Y = y
    End Sub

    Public Property No() As String
        Get
            Return (_Number)
        End Get
        Set(ByVal Value As String)
            _Number = Value
        End Set
    End Property
    Public Property X() As Double
        Get
            Return (_x)
        End Get
        Set(ByVal Value As Double)
            _x = Value
            ' Narrows the Double to Single, so the PointF copy can lose precision for large
            ' coordinates.
            _Point.X = Value
        End Set
    End Property
    Public Property Y() As Double
        Get
            Return (_y)
        End Get
        Set(ByVal Value As Double)
            _y = Value
            _Point.Y = Value
        End Set
    End Property

    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return _Point.IsEmpty()
        End Get
    End Property
    ''' <summary>
    ''' Hit test for the point marker. The point and the probe p are both taken as world coordinates
    ''' and both converted to screen pixels. The test is then done there, so the hit circle keeps
    ''' the same pixel size at every zoom.
    ''' </summary>
    Public Function Focused(ByVal p As PointF, ByVal transform As MapControl.Transform, ByVal PointDiameter As Single, ByVal topleft As PointF, ByVal bottomright As PointF) As Boolean
        Dim gp As New GraphicsPath()
        Dim ps As PointF = transform.TransformToScreen(New PointF(Me.X, Me.Y), topleft, bottomright)
        ' Circle centred on the screen position. For example, with a diameter of 8 at screen
        ' (100,50) the bounding box runs from (96,46) and is 8 by 8.
        gp.AddEllipse(ps.X - PointDiameter / 2, ps.Y - PointDiameter / 2, PointDiameter, PointDiameter)
        If gp.IsVisible(transform.TransformToScreen(p, topleft, bottomright)) Then
            Return True
        End If
        Return False
    End Function
End Class

''' <summary>
''' Collection of labels that also carries the view corners passed to every label's Draw. Items live
''' only in _list, as in PointsGDI.
''' </summary>
Public Class LabelsGDI
    Inherits ArrayList
    Private _list As ArrayList = New ArrayList()
    Private _TopLeftPoint As PointF
    Private _BottomRightPoint As PointF
    Private _CenterPoint As PointF
    Default Public Overrides Property Item(ByVal index As Integer) As Object
        Get
            Return (_list(index))
        End Get
        Set(ByVal Value As Object)
            _list(index) = Value
        End Set
    End Property
    Public Function LabelsCount() As Integer
        Return _list.Count
    End Function
    Public Property BottomRightPoint() As PointF
        Get
            Return (_BottomRightPoint)
        End Get
        Set(ByVal Value As PointF)
            _BottomRightPoint = Value

        End Set
    End Property
    Public Property TopLeftPoint() As PointF
        Get
            Return (_TopLeftPoint)
        End Get
        Set(ByVal Value As PointF)
            _TopLeftPoint = Value

        End Set
    End Property
    Public ReadOnly Property Extent() As RectangleF
        Get
            ' Height is top Y minus bottom Y, so it is positive when world Y grows upward. For
            ' example, top-left (0,100) and bottom-right (200,0) give a rectangle at (0,100) that
            ' is 200 wide and 100 high.
            Return New RectangleF(Me._TopLeftPoint.X, Me._TopLeftPoint.Y, Me._BottomRightPoint.X - Me._TopLeftPoint.X, Me._TopLeftPoint.Y - Me._BottomRightPoint.Y)
        End Get
    End Property

    ''' <summary>
    ''' Each item is called late-bound, so it must have a six-argument Draw. The corners are passed
    ''' bottom-right first, which matches the order LabelGDI.Draw and ErrorGDI.Draw expect.
    ''' </summary>
    Public Sub Draw(ByVal transform As MapControl.Transform, ByVal focused As Boolean, ByVal p As PointF, ByVal g As Graphics)
        For i As Integer = 0 To _list.Count - 1
            _list(i).Draw(transform, focused, p, g, BottomRightPoint, TopLeftPoint)


        Next
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        _list.Remove(value)
    End Sub
    Public Overrides Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub
    Public Overrides Sub Clear()
        _list.Clear()
    End Sub
    Public Overrides Function Add(ByVal value As Object) As Integer
        Return _list.Add(value)
    End Function
    Public Overrides ReadOnly Property Count() As Integer
        Get
            Return _list.Count
        End Get
    End Property
End Class
''' <summary>
''' Text drawn centred on a world position and rotated about it. LabelType and Polygon are stored
''' for callers and play no part in drawing here.
''' </summary>
Public Class LabelGDI

    Public Enum LabelTypeEnum
        PolygonName
        VertexNumber
        DistanceLine
        UserEntered
    End Enum

    Private _Point As PointF
    Private _Value As String
    Private _fontstyle As Font
    Private _x As Double
    Private _y As Double
    Private _focusedcolor As Color = Color.Orange
    ''' <summary>
    ''' Set by Focused and read by DrawRotatedText to choose the highlight size and colour, so a
    ''' label is drawn highlighted only after a Focused call has returned True.
    ''' </summary>
    Public _isfocused As Boolean = False

    Private _rotation As Double
    Private _labeltype As LabelTypeEnum
    Private _textcolor As Color = Color.Black
    Private _polygon As PolygonGDI
    Public Sub New()

    End Sub
    Public Sub New(ByVal Value As String, ByVal x As Double, ByVal y As Double)
        Me.Value = Value
        Me.X = x
        Me.Y = y
    End Sub

    Public Property Value() As String
        Get
            Return (_Value)
        End Get
        Set(ByVal Value As String)
            _Value = Value
        End Set
    End Property
    Public Property X() As Double
        Get
            Return (_x)
        End Get
        Set(ByVal Value As Double)
            _x = Value
            _Point.X = Value
        End Set
    End Property
    Public Property Y() As Double
        Get
            Return (_y)
        End Get
        Set(ByVal Value As Double)
            _y = Value
            _Point.Y = Value
        End Set
    End Property
    Public Property LabelType() As LabelTypeEnum
        Get
            Return _labeltype
        End Get
        Set(ByVal value As LabelTypeEnum)
            _labeltype = value
        End Set
    End Property
    Public Property Polygon() As PolygonGDI
        Get
            Return _polygon

        End Get
        Set(ByVal value As PolygonGDI)
            _polygon = value
        End Set
    End Property
    Public Property FontStyle() As Font
        Get
            Return _fontstyle

        End Get
        Set(ByVal value As Font)
            _fontstyle = value
        End Set
    End Property
    ''' <summary>
    ''' Angle in degrees, clockwise on screen, used by both the hit test and the drawing.
    ''' </summary>
    Public Property Rotation() As Double
        Get
            Return _rotation

        End Get
        Set(ByVal value As Double)
            _rotation = value
        End Set
    End Property

    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return _Point.IsEmpty()
        End Get
    End Property
    Public Property TextColor() As Color
        Get
            Return (_textcolor)
        End Get
        Set(ByVal Value As Color)
            _textcolor = Value
        End Set
    End Property


    ''' <summary>
    ''' Unlike PointGDI.Focused, p is tested against a screen-space path without being converted, so
    ''' callers must pass screen pixels here. FontStyle must be set, and transform.Graphics must be
    ''' available for measuring.
    ''' </summary>
    Public Function Focused(ByVal p As PointF, ByVal transform As MapControl.Transform, ByVal topleft As PointF, ByVal bottomright As PointF) As Boolean
        Dim gp As New GraphicsPath()
        Dim ps As PointF = transform.TransformToScreen(New PointF(Me.X, Me.Y), topleft, bottomright)

        ' Measures the unwrapped text so the hit box matches the size of the drawn string.
        Dim stringSize As SizeF = transform.Graphics.MeasureString(Me.Value, New Font(Me.FontStyle.FontFamily, Me.FontStyle.Size, Me.FontStyle.Style), New PointF(ps.X, ps.Y), New StringFormat(StringFormatFlags.NoWrap))
        gp.StartFigure()
        gp.FillMode = FillMode.Alternate
        ' Centres the box on the anchor, matching the centre alignment used in DrawRotatedText.
        ' For example, a size of 40 by 12 at (100,50) gives a box from (80,44) to (120,56).
        gp.AddRectangle(New RectangleF(New PointF(ps.X - stringSize.Width / 2, ps.Y - stringSize.Height / 2), stringSize))
        Dim txtmatrix As New Matrix
        ' Rotates the box about the same anchor and by the same angle as the drawn text, so the
        ' hit area follows the visible text.
        txtmatrix.RotateAt(CSng(Me.Rotation), New PointF(ps.X, ps.Y))
        gp.Transform(txtmatrix)
        gp.CloseAllFigures()

        If gp.IsVisible(p) Then
            _isfocused = True
            Return True
        Else
            _isfocused = False
            Return False
        End If
    End Function
    ''' <summary>
    ''' Converts the world anchor to screen pixels and draws the text there. The highlight comes
    ''' from _isfocused, not from the focused argument.
    ''' </summary>
    Public Sub Draw(ByVal transform As MapControl.Transform, ByVal focused As Boolean, ByVal p As PointF, ByVal g As Graphics, ByVal bottomright As PointF, ByVal topleft As PointF)

        Dim p1 As PointF = transform.TransformToScreen(New PointF(Me.X, Me.Y), topleft, bottomright)
        DrawRotatedText(g, Me.Value, Me.Rotation, p1.X, p1.Y)

    End Sub
    ''' <summary>
    ''' Builds the text as a path so that it can be rotated by a matrix before it is filled. Both
    ''' alignments are centred, so (cx, cy) is the middle of the text.
    ''' </summary>
    Private Sub DrawRotatedText(ByVal gr As Graphics, ByVal txt As String, ByVal angle As Single, ByVal cx As Double, ByVal cy As Double)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim gp As GraphicsPath
        Dim m As Matrix

        gp = New GraphicsPath(FillMode.Alternate)
        If Not Me._isfocused Then
            gp.AddString(txt, _fontstyle.FontFamily, _fontstyle.Style, _fontstyle.Size, New PointF(cx, cy), sf)
        Else
            ' The highlighted text is drawn one unit larger so it stands out beside its normal
            ' size.
            gp.AddString(txt, _fontstyle.FontFamily, _fontstyle.Style, _fontstyle.Size + 1, New PointF(cx, cy), sf)

        End If


        m = New Matrix
        m.RotateAt(angle, New PointF(cx, cy))
        gp.Transform(m)

        If Not _isfocused Then
            ' Fills and then outlines the path in the same colour, which thickens the glyph edges
            ' slightly.
            gr.FillPath(New SolidBrush(TextColor), gp)
            gr.DrawPath(New Pen(TextColor), gp)

        Else

            gr.FillPath(New SolidBrush(_focusedcolor), gp)
            gr.DrawPath(New Pen(_focusedcolor), gp)

        End If


    End Sub


End Class
''' <summary>
''' Collection of error markers, laid out like LabelsGDI, with the same extent rule and the same
''' late-bound Draw loop.
''' </summary>
Public Class ErrorsGDI
    Inherits ArrayList
    Private _list As ArrayList = New ArrayList()
    Private _TopLeftPoint As PointF
    Private _BottomRightPoint As PointF
    Private _CenterPoint As PointF
    Default Public Overrides Property Item(ByVal index As Integer) As Object
        Get
            Return (_list(index))
        End Get
        Set(ByVal Value As Object)
            _list(index) = Value
        End Set
    End Property
    Public Function ErrorsCount() As Integer
        Return _list.Count
    End Function
    Public Property BottomRightPoint() As PointF
        Get
            Return (_BottomRightPoint)
        End Get
        Set(ByVal Value As PointF)
            _BottomRightPoint = Value

        End Set
    End Property
    Public Property TopLeftPoint() As PointF
        Get
            Return (_TopLeftPoint)
        End Get
        Set(ByVal Value As PointF)
            _TopLeftPoint = Value

        End Set
    End Property
    Public ReadOnly Property Extent() As RectangleF
        Get
            Return New RectangleF(Me._TopLeftPoint.X, Me._TopLeftPoint.Y, Me._BottomRightPoint.X - Me._TopLeftPoint.X, Me._TopLeftPoint.Y - Me._BottomRightPoint.Y)
        End Get
    End Property

    Public Sub Draw(ByVal transform As MapControl.Transform, ByVal focused As Boolean, ByVal p As PointF, ByVal g As Graphics)
        For i As Integer = 0 To _list.Count - 1
            _list(i).Draw(transform, focused, p, g, BottomRightPoint, TopLeftPoint)


        Next
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        _list.Remove(value)
    End Sub
    Public Overrides Sub RemoveAt(ByVal index As Integer)
        _list.RemoveAt(index)
    End Sub
    Public Overrides Sub Clear()
        _list.Clear()
    End Sub
    Public Overrides Function Add(ByVal value As Object) As Integer
        Return _list.Add(value)
    End Function
    Public Overrides ReadOnly Property Count() As Integer
        Get
            Return _list.Count
        End Get
    End Property
End Class
''' <summary>
''' Marks a problem location with a circle, square or cross of SymbolSize pixels, or with the
''' outline of a linked polygon, and shows a message box while the mouse is over it.
''' </summary>
Public Class ErrorGDI
    Public Enum ErrorSymbol
        Circle
        Square
        Cross
        Polygon
    End Enum
    Private _Point As PointF
    Private _Value As String
    Private _fontstyle As Font
    Private _x As Double
    Private _y As Double
    Private _focusedcolor As Color = Color.Orange
    Public _isfocused As Boolean = False

    Private _textcolor As Color = Color.Black
    Private _polygon As PolygonGDI
    Private _Symbol As ErrorSymbol = ErrorSymbol.Circle
    ''' <summary>
    ''' Size in screen pixels, used as the diameter or side of the symbol whatever the zoom.
    ''' </summary>
    Private _Symbolsize As Integer = 6
    Private _errorparent As Integer

    Public Sub New()

    End Sub
    Public Sub New(ByVal Value As String, ByVal x As Double, ByVal y As Double)
        Me.Value = Value
        Me.X = x
        Me.Y = y
    End Sub

    Public Property Value() As String
        Get
            Return (_Value)
        End Get
        Set(ByVal Value As String)
            _Value = Value
        End Set
    End Property
    Public Property Symbol() As ErrorSymbol
        Get
            Return _Symbol
        End Get
        Set(ByVal value As ErrorSymbol)
            _Symbol = value
        End Set
    End Property
    Public Property SymbolSize() As Integer
        Get
            Return _Symbolsize
        End Get
        Set(ByVal value As Integer)
            _Symbolsize = value
        End Set
    End Property
    Public Property X() As Double
        Get
            Return (_x)
        End Get
        Set(ByVal Value As Double)
            _x = Value
            _Point.X = Value
        End Set
    End Property
    Public Property Y() As Double
        Get
            Return (_y)
        End Get
        Set(ByVal Value As Double)
            _y = Value
            _Point.Y = Value
        End Set
    End Property
    Public Property Polygon() As PolygonGDI
        Get
            Return _polygon

        End Get
        Set(ByVal value As PolygonGDI)
            _polygon = value
        End Set
    End Property

    Public Property FontStyle() As Font
        Get
            Return _fontstyle

        End Get
        Set(ByVal value As Font)
            _fontstyle = value
        End Set
    End Property
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return _Point.IsEmpty()
        End Get
    End Property
    Public Property TextColor() As Color
        Get
            Return (_textcolor)
        End Get
        Set(ByVal Value As Color)
            _textcolor = Value
        End Set
    End Property


    ''' <summary>
    ''' Point-style symbols are all hit-tested as a circle, including squares and crosses. Polygon
    ''' symbols use the polygon's screen path, so _polygon must be set when Symbol is Polygon. As in
    ''' PointGDI.Focused, p is taken in world coordinates.
    ''' </summary>
    Public Function Focused(ByVal p As PointF, ByVal transform As MapControl.Transform, ByVal topleft As PointF, ByVal bottomright As PointF) As Boolean
        Dim gp As New GraphicsPath()
        If _Symbol <> ErrorSymbol.Polygon Then
            Dim ps As PointF = transform.TransformToScreen(New PointF(Me.X, Me.Y), topleft, bottomright)
            ' CInt rounds half to even. For example, with SymbolSize 6 and screen X 100.4, the
            ' left edge is 97.4, which rounds to 97.
            gp.AddEllipse(CInt(ps.X - SymbolSize / 2), CInt(ps.Y - SymbolSize / 2), SymbolSize, SymbolSize)
            If gp.IsVisible(transform.TransformToScreen(p, topleft, bottomright)) Then
                Return True
            End If
            Return False
        Else

            If _polygon.ReturnPath(transform, topleft, bottomright).IsVisible(transform.TransformToScreen(p, topleft, bottomright)) Then
                Return True
            End If
            Return False
        End If
    End Function
    ''' <summary>
    ''' Here p is in screen pixels. It is converted to world coordinates because Focused converts it
    ''' back to the screen, and the focus state is worked out again on every draw.
    ''' </summary>
    Public Sub Draw(ByVal transform As MapControl.Transform, ByVal focused As Boolean, ByVal p As PointF, ByVal g As Graphics, ByVal bottomright As PointF, ByVal topleft As PointF)

        Dim p1 As PointF = transform.TransformToScreen(New PointF(Me.X, Me.Y), topleft, bottomright)


        Dim ErrorPen As Pen = Nothing
        Dim ErrorBrush As HatchBrush = Nothing
        Dim ErrorBrushSolid As SolidBrush = Nothing

        Dim _drawaserrorselected As Boolean = False
        ' A hovered marker gets an orange pen 3 wide. Otherwise the pen is red and 2 wide. The
        ' solid brushes use alpha 100 of 255, so polygon fills stay see-through.
        If Me.Focused(transform.TransformToWorld(p, topleft, bottomright), transform, topleft, bottomright) Then
            ErrorPen = New Pen(Color.Orange, 3)
            ErrorBrush = New HatchBrush(HatchStyle.SolidDiamond, Color.Orange, Color.Transparent)

            ErrorBrushSolid = New SolidBrush(Color.FromArgb(100, Color.Orange))
            _drawaserrorselected = True
        Else

            ErrorPen = New Pen(Color.Red, 2)
            ErrorBrush = New HatchBrush(HatchStyle.SolidDiamond, Color.Red, Color.Transparent)
            ErrorBrushSolid = New SolidBrush(Color.FromArgb(100, Color.Pink))
        End If


        Select Case Me._Symbol
            Case ErrorSymbol.Circle
                g.FillEllipse(ErrorBrush, CInt(p1.X - SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), SymbolSize, SymbolSize)
                g.DrawEllipse(ErrorPen, CInt(p1.X - SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), SymbolSize, SymbolSize)


            Case ErrorSymbol.Cross
                ' Two diagonals through the centre, from top-left to bottom-right and from
                ' top-right to bottom-left, make an X that fits in the SymbolSize square.
                g.DrawLine(ErrorPen, CInt(p1.X - SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), CInt(p1.X + SymbolSize / 2), CInt(p1.Y + SymbolSize / 2))
                g.DrawLine(ErrorPen, CInt(p1.X + SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), CInt(p1.X - SymbolSize / 2), CInt(p1.Y + SymbolSize / 2))

            Case ErrorSymbol.Square
                g.FillRectangle(ErrorBrush, CInt(p1.X - SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), SymbolSize, SymbolSize)
                g.DrawRectangle(ErrorPen, CInt(p1.X - SymbolSize / 2), CInt(p1.Y - SymbolSize / 2), SymbolSize, SymbolSize)


            Case ErrorSymbol.Polygon
                ' The polygon path is asked for twice, once for the fill and once for the outline.
                g.FillPath(ErrorBrushSolid, _polygon.ReturnPath(transform, topleft, bottomright))
                g.DrawPath(ErrorPen, _polygon.ReturnPath(transform, topleft, bottomright))

        End Select


        ' Tooltip for a hovered marker, drawn at the mouse rather than at the marker.
        If _drawaserrorselected Then
            Dim s As String = "Eroare: " + Value
            Dim stringSize As SizeF = g.MeasureString(s, New Font("Arial", 9, System.Drawing.FontStyle.Bold), p, New StringFormat())
            ' Places the box to the left of the cursor, moved back by the pan offset. For example,
            ' with p.X 300, PanPositionX 20 and a text width of 80, the left edge is 300-20-80-3 =
            ' 197.
            g.FillRectangle(Brushes.Yellow, New RectangleF(New PointF(p.X - transform.PanPositionX - stringSize.Width - 3, p.Y - transform.PanPositionY), stringSize))
            ' Width and height are cut to whole pixels for the border, so it can fall up to a
            ' pixel inside the yellow fill.
            g.DrawRectangle(New Pen(Color.Red, 0.5F), p.X - transform.PanPositionX - stringSize.Width - 3, p.Y - transform.PanPositionY, CInt(stringSize.Width), CInt(stringSize.Height))
            g.DrawString(s, New Font("Arial", 9, System.Drawing.FontStyle.Bold), Brushes.Red, p.X - transform.PanPositionX - stringSize.Width - 3, p.Y - transform.PanPositionY)
        End If

    End Sub

End Class
