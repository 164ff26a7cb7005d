' A WinForms control that draws polygons, labels and error markers given in world coordinates, and
' lets the user pan, zoom, measure and pick labels with the mouse. The nested Transform holds the
' zoom (screen pixels per world unit) and the pan offset, and converts between pixels and world
' coordinates relative to the extent's top-left corner, with world Y growing upward. Assigning
' Elements, Load and SetTransform call CenterOfEntities and then CalculateScale to fit the extent
' into the control; the mouse, wheel and ButtonSelect handlers then change zoom and pan and
' request a repaint. Paint translates the Graphics by the pan and hands the shared Transform and
' the last pointer position to each collection's Draw, so those collections work in unpanned pixel
' coordinates.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Public Class MapControl
    Inherits UserControl
    ''' <summary>
    ''' One instance is shared by the control and passed to every Draw and ReturnPath call, so any
    ''' zoom or pan change here moves all drawing and hit testing together.
    ''' </summary>
    Public Class Transform
        'Diese Klasse enthält Felder und Funktionen zur Transformation von Client- in Weltkoordinaten
        Public Sub New()
            'Standard Konstruktor
        End Sub
        ''' <summary>
        ''' Keeps the Graphics it is given; Zoom_Polygon disposes the Graphics of its temporary
        ''' instance once it has the scale.
        ''' </summary>
        Public Sub New(ByVal g As Graphics)
            _graphics = g
        End Sub

        ''' <summary>
        ''' Pixels per world unit; TransformToWorld divides by it, so a zero value yields infinite
        ''' or NaN coordinates, and Paint skips the overlay rectangle in that case.
        ''' </summary>
        Private _zoomvalue As Single
        ''' <summary>
        ''' The fit scale that the last extent fit produced, kept beside ZoomValue, which the zoom
        ''' handlers change.
        ''' </summary>
        Private _zoomvalueextent As Single
        ''' <summary>
        ''' Screen pixel position of the extent's top-left world corner, because TransformToScreen
        ''' maps that corner to (0,0) and Paint translates the Graphics by this pan.
        ''' </summary>
        Private _panpositionx As Single
        Private _panpositiony As Single
        ''' <summary>
        ''' Pan that CalculateScale found for the fitted extent; ButtonSelect copies it back into
        ''' the pan for ZoomExtent.
        ''' </summary>
        Private _extentpanx As Single
        Private _extentpany As Single
        Private _extentscale As Single
        Private _graphics As Graphics
        Private _showpointsnumber As Boolean = True
        Private _showpolygonname As Boolean = True

        ''' <summary>
        ''' Set from the control's ShowPointNo; the transform carries the flag into each Draw call.
        ''' </summary>
        Property ShowPointsNumber() As Boolean
            Get
                Return _showpointsnumber
            End Get
            Set(ByVal value As Boolean)
                _showpointsnumber = value
            End Set
        End Property
        ''' <summary>
        ''' Set from the control's ShowEntityName and carried into Draw in the same way.
        ''' </summary>
        Property ShowPolygonName() As Boolean
            Get
                Return _showpolygonname
            End Get
            Set(ByVal value As Boolean)
                _showpolygonname = value
            End Set
        End Property
        Property Graphics() As Graphics
            Get
                Return _graphics
            End Get
            Set(ByVal value As Graphics)
                _graphics = value
            End Set
        End Property

        Property ZoomValue() As Single
            Get
                Return _zoomvalue
            End Get
            Set(ByVal Value As Single)
                _zoomvalue = Value
            End Set
        End Property
        Property ZoomValueExtent() As Single
            Get
                Return _zoomvalueextent
            End Get
            Set(ByVal value As Single)
                _zoomvalueextent = value
            End Set
        End Property
        Property PanPositionX() As Single
            Get
                Return _panpositionx
            End Get
            Set(ByVal Value As Single)
                _panpositionx = Value
            End Set
        End Property
        Property PanPositionY() As Single
            Get
                Return _panpositiony
            End Get
            Set(ByVal Value As Single)
                _panpositiony = Value
            End Set
        End Property
        Property ExtentPanX() As Single
            Get
                Return _extentpanx
            End Get
            Set(ByVal value As Single)
                _extentpanx = value
            End Set
        End Property
        Property ExtentPanY() As Single
            Get
                Return _extentpany
            End Get
            Set(ByVal value As Single)
                _extentpany = value
            End Set
        End Property

        ''' <summary>
        ''' Removes the pan, divides by the zoom and offsets from the extent's top-left corner,
        ''' flipping Y because screen Y grows downward. Example: topleft (1000, 5000), pan (45, 45),
        ''' zoom 2, pixel (145, 245) gives world (1050, 4900).
        ''' </summary>
        Function TransformToWorld(ByVal p As PointF, ByVal topleft As PointF, ByVal bottomright As PointF) As PointF
            'Übergabe der Punktkoordinaten des Bildschirms-> Rückgabe
            'Weltpunktkoordinaten
            Dim worldp As New PointF
            worldp.X = topleft.X + ((p.X - Me.PanPositionX) / Me.ZoomValue)
            worldp.Y = topleft.Y - ((p.Y - Me.PanPositionY) / Me.ZoomValue)
            Return worldp
        End Function
        ''' <summary>
        ''' The inverse of TransformToWorld without the pan, which Paint's TranslateTransform adds.
        ''' Example: world (1050, 4900) with topleft (1000, 5000) and zoom 2 gives (100, 200), drawn
        ''' at (145, 245) after a (45, 45) translation.
        ''' </summary>
        Function TransformToScreen(ByVal p As PointF, ByVal topleft As PointF, ByVal bottomright As PointF) As PointF
            'Übergabe der Weltpunktkoordinaten-> Rückgabe
            'PunktkoordinatenAuf dem Bildschirm
            Dim screenp As New PointF
            screenp.X = ((p.X - topleft.X) * Me.ZoomValue)
            screenp.Y = ((topleft.Y - p.Y) * Me.ZoomValue)
            Return screenp
        End Function
        Property ExtentScale() As Single
            Get
                Return _extentscale
            End Get
            Set(ByVal value As Single)
                _extentscale = value
            End Set
        End Property
        ''' <summary>
        ''' Fits the extent into the client area with a 90-pixel total margin on the tighter axis
        ''' and centres it. Example: client 890x490, extent 400 by 100 gives the candidates 800/400
        ''' = 2 and 400/100 = 4, so scale 2 and pan (45, 145).
        ''' </summary>
        Sub CalculateScale(ByVal clientsize As SizeF, ByVal topleft As PointF, ByVal bottomright As PointF)
            'Berechnung des Skalierungsfaktors und der Transformation auf dem Bildschirm der Weltpunktkoordinaten.
            If ((clientsize.Width - 90) / (bottomright.X - topleft.X)) < ((clientsize.Height - 90) / (topleft.Y - bottomright.Y)) Then
                Me.ExtentScale = (clientsize.Width - 90) / (bottomright.X - topleft.X)
            Else
                Me.ExtentScale = (clientsize.Height - 90) / (topleft.Y - bottomright.Y)
            End If

            ' Half of the client space left over on each axis, so the scaled extent sits in the
            ' middle.
            Me.PanPositionX = ((clientsize.Width - ((bottomright.X - topleft.X) * Me.ExtentScale)) / 2)
            Me.PanPositionY = ((clientsize.Height - ((topleft.Y - bottomright.Y) * Me.ExtentScale)) / 2)
            ' Kept so ZoomExtent can restore this centred position after later pans and zooms.
            Me.ExtentPanX = Me.PanPositionX
            Me.ExtentPanY = Me.PanPositionY
        End Sub
    End Class
    ''' <summary>
    ''' The active tool, read from ButtonIndex by the mouse handlers and by ButtonSelect.
    ''' </summary>
    Public Enum ButtonsType
        None
        Selection
        Pan
        ZoomIn
        ZoomOut
        ZoomExtent
        Ruler
        ZoomSelected
        ZoomToScale
        Move
        Rotate
        AddLabel
        EditLabel
        DeleteLabel
    End Enum
    Private _elements As New PolygonsGDI
    Private _labels As New LabelsGDI
    Private _errors As New ErrorsGDI
    ''' <summary>
    ''' The single transform used for all painting, hit testing and coordinate display.
    ''' </summary>
    Private _transform As New Transform(Me.CreateGraphics)
    ''' <summary>
    ''' Last pointer position in client pixels; Paint uses it as the ruler's end point and passes it
    ''' to every Draw call.
    ''' </summary>
    Private _oldmousex As Integer
    Private _oldmousey As Integer
    Private _mspoint As PointF
    ''' <summary>
    ''' True when the pointer was inside at least one polygon at the last mouse move; passed to
    ''' every Draw call.
    ''' </summary>
    Private _isfocused As Boolean
    Private _button As ButtonsType = ButtonsType.None


    Public Event ElementFocused(ByVal name As String)
    Public Event ShowCoordinates(ByVal value As String)
    Public Event ShowScale(ByVal value As String)
    Public Event AddLabelPoint(ByVal point As PointGDI)
    Public Event EditLabelPoint(ByVal l As LabelGDI, ByVal index As Integer)
    ''' <summary>
    ''' Ruler start in client pixels; measuring stays True from the first left press until MouseUp.
    ''' </summary>
    Dim rulerx, rulery As Single
    Dim measuring As Boolean = False
    ''' <summary>
    ''' Last pointer position of a drag, updated on each move so a pan adds only the newest
    ''' increment.
    ''' </summary>
    Dim movex, movey As Single
    Dim moving As Boolean = False
    ''' <summary>
    ''' Rotate drag start in client pixels; Paint draws a line from here to the pointer while
    ''' rotating is True.
    ''' </summary>
    Dim rotatex, rotatey As Single
    Dim rotating As Boolean = False
    Private _showerrors As Boolean = True
    ''' <summary>
    ''' Paint uses only this rectangle's width and height, in world units, and centres it on the
    ''' extent.
    ''' </summary>
    Private _rectangle As RectangleF
    Private _showrectangle As Boolean = False
    Private _showpointno As Boolean = True
    Private _showentityname As Boolean = True
    ''' <summary>
    ''' Passed to the polygons' Draw together with each polygon's SingleVisible flag.
    ''' </summary>
    Private _filtered As Boolean = False
    Property Filtered() As Boolean
        Get
            Return _filtered
        End Get
        Set(ByVal value As Boolean)
            _filtered = value
        End Set
    End Property
    Property Rectangle() As RectangleF
        Get
            Return _rectangle
        End Get
        Set(ByVal value As RectangleF)
            _rectangle = value
        End Set
    End Property
    Property ShowRectangle() As Boolean
        Get
            Return _showrectangle
        End Get
        Set(ByVal value As Boolean)
            _showrectangle = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing the collection refits the view: zoom is reset to the fit scale and the extent is
    ''' centred.
    ''' </summary>
    Property Elements() As PolygonsGDI
        Get
            Return _elements
        End Get
        Set(ByVal value As PolygonsGDI)
            _elements = value
            ' A Nothing value is stored but leaves the transform and the display unchanged.
            If Not IsNothing(_elements) Then
                ' Called before the corners are read, in the same order as SetTransform and Load.
                _elements.CenterOfEntities()
                _transform.CalculateScale(New SizeF(Me.Width, Me.Height), _elements.TopLeftPoint, _elements.BottomRightPoint)
                _transform.ZoomValue = _transform.ExtentScale
                _transform.ZoomValueExtent = _transform.ExtentScale
                Me.Invalidate()
            End If

        End Set
    End Property
    ''' <summary>
    ''' The same refit as the Elements setter, without requesting a repaint.
    ''' </summary>
    Sub SetTransform()
        If Not IsNothing(_elements) Then
            _elements.CenterOfEntities()
            _transform.CalculateScale(New SizeF(Me.Width, Me.Height), _elements.TopLeftPoint, _elements.BottomRightPoint)
            _transform.ZoomValue = _transform.ExtentScale
            _transform.ZoomValueExtent = _transform.ExtentScale
        End If
    End Sub
    Property Errors() As ErrorsGDI
        Get
            Return _errors
        End Get
        Set(ByVal Value As ErrorsGDI)
            _errors = Value
        End Set
    End Property
    Property Labels() As LabelsGDI
        Get
            Return _labels
        End Get
        Set(ByVal value As LabelsGDI)
            _labels = value
        End Set
    End Property
    Property ButtonIndex() As ButtonsType
        Get
            Return _button
        End Get
        Set(ByVal value As ButtonsType)
            _button = value
        End Set
    End Property
    ''' <summary>
    ''' Used by the designer; registers the control with its container after the normal
    ''' construction.
    ''' </summary>
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        'Implementierung der IComponent-Oberfläche
        Container.Add(Me)
    End Sub
    Sub New()
        'Diese Aufforderung ist für den Designer erforderlich.
        InitializeComponent()

        'Füge Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' Attached once here rather than through Handles, so it runs on every mouse move of this
        ' instance.
        AddHandler Me.MouseMove, AddressOf Map_MouseMove
    End Sub

    Property ShowPointNo() As Boolean
        Get
            Return _showpointno
        End Get
        Set(ByVal value As Boolean)
            _showpointno = value
            ' Mirrored into the transform so Draw sees the new setting on the repaint requested
            ' next.
            _transform.ShowPointsNumber = _showpointno
            Me.Invalidate()
        End Set
    End Property
    Property ShowEntityName() As Boolean
        Get
            Return _showentityname
        End Get
        Set(ByVal value As Boolean)
            _showentityname = value
            _transform.ShowPolygonName = _showentityname
            Me.Invalidate()
        End Set
    End Property
    Property ShowErrors() As Boolean
        Get
            Return _showerrors
        End Get
        Set(ByVal value As Boolean)
            _showerrors = value
            Me.Invalidate()
        End Set
    End Property
    Private Sub Map_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Starts a pan drag; MouseMove shifts the view while moving is True.
        If _button = ButtonsType.Pan Then
            movex = e.X
            movey = e.Y
            moving = True
        End If
        _oldmousex = e.X
        _oldmousey = e.Y
        ' A click zooms by factor 2 without touching the pan, so the extent's top-left corner
        ' keeps its screen position; unlike ButtonSelect and the wheel, no scale limit is checked.
        If _button = ButtonsType.ZoomIn And e.Button = Windows.Forms.MouseButtons.Left Then
            _transform.ZoomValue = _transform.ZoomValue * 2
            Me.Invalidate()
        End If
        If _button = ButtonsType.ZoomOut And e.Button = Windows.Forms.MouseButtons.Left Then
            _transform.ZoomValue = _transform.ZoomValue / 2
            Me.Invalidate()
        End If
        If _button = ButtonsType.Ruler And e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only the first press sets the ruler start. It stays set until MouseUp clears measuring.
            If measuring = False Then
                rulerx = e.X
                rulery = e.Y
                measuring = True
            End If

            ' Repaints so the ruler appears at once from its start to the pointer.
            Me.Invalidate()
        End If
        ' Records a drag start on the first press; MouseUp clears moving again.
        If _button = ButtonsType.Move And e.Button = Windows.Forms.MouseButtons.Left Then
            If moving = False Then
                movex = e.X
                movey = e.Y
                moving = True
            End If
        End If
        ' Records the rotate line's start once per press; MouseUp clears rotating.
        If _button = ButtonsType.Rotate And e.Button = Windows.Forms.MouseButtons.Left Then
            If rotating = False Then
                rotatex = e.X
                rotatey = e.Y
                rotating = True
            End If
        End If
        If _button = ButtonsType.AddLabel And e.Button = Windows.Forms.MouseButtons.Left Then
            ' The click point becomes world coordinates, and the new label point is handed out
            ' through the event.
            Dim pw As PointF = _transform.TransformToWorld(e.Location, _elements.TopLeftPoint, _elements.BottomRightPoint)
            RaiseEvent AddLabelPoint(New PointGDI("new label", pw.X, pw.Y))
        End If
        If _button = ButtonsType.EditLabel And e.Button = Windows.Forms.MouseButtons.Left Then
            ' Looks for the first label whose _isfocused flag is set and reports it with its
            ' index; nothing is raised when no label is focused.
            For i As Integer = 0 To Labels.Count - 1
                If CType(Labels(i), LabelGDI)._isfocused Then
                    RaiseEvent EditLabelPoint(CType(Labels(i), LabelGDI), i)
                    Exit Sub
                End If
            Next
        End If
        If _button = ButtonsType.DeleteLabel And e.Button = Windows.Forms.MouseButtons.Left Then
            ' Reports the first focused label through EditLabelPoint together with its index, then
            ' stops the search.
            For i As Integer = 0 To Labels.Count - 1
                If CType(Labels(i), LabelGDI)._isfocused Then
                    RaiseEvent EditLabelPoint(CType(Labels(i), LabelGDI), i)
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' A Pan drag shifts the view by the pointer's travel. Every move repaints, because Paint draws
    ''' the ruler and the focused vertices and segments at the last pointer position.
    ''' </summary>
    Private Sub Map_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' With no polygons there is no extent, so the pointer is neither tracked nor hit tested.
        If _elements.Count = 0 Then
            Exit Sub
        End If
        If _button = ButtonsType.Pan And moving Then
            ' Adds the pointer's travel since the last move to the pan. Example: pan 45, previous
            ' X 100, now 130 gives pan 75.
            _transform.PanPositionX = _transform.PanPositionX + e.X - movex
            _transform.PanPositionY = _transform.PanPositionY + e.Y - movey
            movex = e.X
            movey = e.Y
        End If
        ' Stored before the hit test so Paint draws focus and ruler at this position.
        _oldmousex = e.X
        _oldmousey = e.Y
        ' ReturnPath is built without the pan, so the pointer is shifted back before the test.
        _isfocused = False
        ' Every polygon containing the pointer raises ElementFocused, so overlapping polygons
        ' raise it several times in collection order.
        For i As Integer = 0 To _elements.Count - 1
            If CType(_elements.Item(i), PolygonGDI).ReturnPath(_transform, _elements.TopLeftPoint, _elements.BottomRightPoint).IsVisible(e.X - _transform.PanPositionX, e.Y - _transform.PanPositionY) Then
                _isfocused = True
                RaiseEvent ElementFocused(CType(_elements.Item(i), PolygonGDI).Name)
            End If
        Next
        Dim pw As PointF = _transform.TransformToWorld(e.Location, _elements.TopLeftPoint, _elements.BottomRightPoint)
        ' World coordinates with two decimals for display.
        RaiseEvent ShowCoordinates("X: " & Format(pw.X, "0.00") & "  Y: " & Format(pw.Y, "0.00"))
        ' The scale string is recomputed on every move because pan and zoom can change between
        ' moves.
        RaiseEvent ShowScale(CalculateStringScale())
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Leaves exactly one polygon selected; no repaint is requested here, so the change shows on
    ''' the next paint.
    ''' </summary>
    Sub Select_Polygon(ByVal index As Integer)
        'Lösche Selektion
        For i As Integer = 0 To _elements.Count - 1
            CType(_elements.Item(i), PolygonGDI).Selected = False
        Next
        'Selektion Polygon
        CType(_elements.Item(index), PolygonGDI).Selected = True
    End Sub
    ''' <summary>
    ''' Marks one polygon as the only SingleVisible one and turns filtering on, so Draw receives
    ''' both.
    ''' </summary>
    Sub Filter_Polygon(ByVal index As Integer)
        'Lösche Einzelsicht
        For i As Integer = 0 To _elements.Count - 1
            CType(_elements.Item(i), PolygonGDI).SingleVisible = False
        Next
        'Setze einzelsicht
        CType(_elements.Item(index), PolygonGDI).SingleVisible = True
        Filtered = True
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Clears every SingleVisible flag and turns filtering off, undoing Filter_Polygon.
    ''' </summary>
    Sub CleanFilter()
        'Lösche Single Visible
        For i As Integer = 0 To _elements.Count - 1
            CType(_elements.Item(i), PolygonGDI).SingleVisible = False
        Next
        Filtered = False
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Unlike Select_Polygon, this requests a repaint.
    ''' </summary>
    Sub CleanSelection()
        For i As Integer = 0 To _elements.Count - 1
            CType(_elements.Item(i), PolygonGDI).Selected = False
        Next
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Sets the pan so the polygon's unpanned bounds are centred. Example: width 800, bounds X 100
    ''' and width 200 give pan 400 - 100 - 100 = 200, putting the bounds' centre at 400.
    ''' </summary>
    Sub Center_Polygon(ByVal index As Integer)
        'Center Polygon
        Dim rect As RectangleF = Elements(index).ReturnPath(_transform, _elements.TopLeftPoint, _elements.BottomRightPoint).GetBounds()
        _transform.PanPositionX = (Me.Width / 2) - (rect.Width / 2) - rect.X
        _transform.PanPositionY = (Me.Height / 2) - (rect.Height / 2) - rect.Y
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Zooms so one polygon fills the control, then centres it as Center_Polygon does.
    ''' </summary>
    Sub Zoom_Polygon(ByVal index As Integer)
        'Zoom Polygon
        Dim tr As New Transform(Me.CreateGraphics)
        ' A one-element collection gives that polygon's own extent to CalculateScale.
        Dim pgdi As New PolygonsGDI
        pgdi.Add(Elements(index))
        pgdi.CenterOfEntities()
        tr.CalculateScale(New SizeF(Me.Width, Me.Height), pgdi.TopLeftPoint, pgdi.BottomRightPoint)
        tr.Graphics.Dispose()
        ' Only the temporary scale is kept; its pan is dropped because the polygon is placed
        ' relative to the full extent's top-left corner below.
        _transform.ZoomValue = tr.ExtentScale
        ' Must follow the zoom change, since the path's pixel bounds depend on ZoomValue.
        Dim rect As RectangleF = Elements(index).ReturnPath(_transform, _elements.TopLeftPoint, _elements.BottomRightPoint).GetBounds()
        _transform.PanPositionX = (Me.Width / 2) - (rect.Width / 2) - rect.X
        _transform.PanPositionY = (Me.Height / 2) - (rect.Height / 2) - rect.Y
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Returns the map scale as "1:n", assuming 38 pixels per centimetre on screen.
    ''' </summary>
    Private Function CalculateStringScale() As String
        Dim latimeLume As Double
        ' World width visible across the control, which works out to Width / ZoomValue.
        latimeLume = _transform.TransformToWorld(New PointF(Me.Width, 0), _elements.TopLeftPoint, _elements.BottomRightPoint).X - _transform.TransformToWorld(New PointF(0, 0), _elements.TopLeftPoint, _elements.BottomRightPoint).X

        'width 27 cm
        'PointsGDI GDI ha 38 punti quadrati per centimetro.
        Dim latimeEcranM As Double = Me.Width / 38 / 100
        Dim scara As Double
        ' The Width cancels, leaving 3800 / ZoomValue. Example: zoom 2 gives 1:1900; a zero width
        ' gives 0 / 0, which is NaN.
        scara = latimeLume / latimeEcranM
        Return "1:" & Math.Round(scara)
    End Function
    ''' <summary>
    ''' Applies the current tool: ZoomExtent refits, ZoomIn and ZoomOut zoom by 1.5 within scale
    ''' limits, and the other tools only change the cursor.
    ''' </summary>
    Sub ButtonSelect(Optional ByVal valuescale As Double = 0)
        If _button = ButtonsType.ZoomExtent Then
            ' Refits to the full extent and restores the centred pan CalculateScale stores.
            _transform.CalculateScale(New SizeF(Me.Width, Me.Height), _elements.TopLeftPoint, _elements.BottomRightPoint)
            _transform.ZoomValueExtent = _transform.ExtentScale
            _transform.ZoomValue = _transform.ZoomValueExtent
            _transform.PanPositionX = _transform.ExtentPanX
            _transform.PanPositionY = _transform.ExtentPanY
            Me.Invalidate()
        End If
        If _button = ButtonsType.ZoomIn Then
            Dim s As String = CalculateStringScale()
            ' A NaN scale cannot be compared with the limits, so zooming is skipped.
            If s = "1:NaN" Then
                Exit Sub
            End If
            ' Stops zooming in once the scale would drop below 1:2, about zoom 1900 by the 3800 /
            ' zoom relation.
            If CInt(Split(s, ":")(1)) < 2 Then
                Exit Sub
            End If
            ' Scaling the pan by the same factor keeps the world point at the control's top-left
            ' pixel fixed. Example: zoom 2, pan 45: pixel 0 is world offset -45/2 = -22.5 before
            ' and -67.5/3 = -22.5 after.
            _transform.ZoomValue = _transform.ZoomValue * 1.5
            _transform.PanPositionX = _transform.PanPositionX * 1.5
            _transform.PanPositionY = _transform.PanPositionY * 1.5
            Me.Invalidate()
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "zoominGDI.cur")
        End If
        If _button = ButtonsType.ZoomOut Then

            Dim s As String = CalculateStringScale()
            If s = "1:NaN" Then
                Exit Sub
            End If
            ' Stops zooming out once the scale exceeds 1:500000.
            If CInt(Split(s, ":")(1)) > 500000 Then
                Exit Sub
            End If
            ' Dividing pan and zoom together keeps the control's top-left pixel fixed, mirroring
            ' the zoom-in case.
            _transform.ZoomValue = _transform.ZoomValue / 1.5
            _transform.PanPositionX = _transform.PanPositionX / 1.5
            _transform.PanPositionY = _transform.PanPositionY / 1.5

            Me.Invalidate()
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "zoomoutGDI.cur")
        End If
        If _button = ButtonsType.Pan Then
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "Hand.cur")
        End If
        If _button = ButtonsType.Ruler Then
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "rulerGDI.cur")
        End If
        If _button = ButtonsType.Selection Then
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
        If _button = ButtonsType.ZoomSelected Then
        End If
        If _button = ButtonsType.ZoomToScale Then
        End If

    End Sub
    ''' <summary>
    ''' Fits the extent when the control loads, as the Elements setter does, without an extra
    ''' repaint.
    ''' </summary>
    Private Sub MapControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no polygons there is no extent to fit, so the transform keeps its defaults.
        If _elements.PolygonsCount = 0 Then
            Exit Sub
        End If
        _elements.CenterOfEntities()
        _transform.CalculateScale(New SizeF(Me.Width, Me.Height), _elements.TopLeftPoint, _elements.BottomRightPoint)
        _transform.ZoomValue = _transform.ExtentScale
        _transform.ZoomValueExtent = _transform.ExtentScale
    End Sub

    ''' <summary>
    ''' After the empty check, the Graphics is translated by the pan, so everything below draws in
    ''' unpanned pixels and pointer positions have the pan subtracted.
    ''' </summary>
    Private Sub MapControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If _elements.Count = 0 Then
            Exit Sub
        End If
        'Informiere das Framework über das aktuelle Ausgabefenster
        e.Graphics.TranslateTransform(_transform.PanPositionX, _transform.PanPositionY)

        Dim rect As System.Drawing.Rectangle
        ' The overlay rectangle is drawn first so polygons, labels and errors appear on top of it.
        If _showrectangle Then
            If Not _transform.ZoomValue = 0 Then
                rect = New Drawing.Rectangle
                ' Half the spare extent on each side. Example: extent 400 by 100 and rectangle 200
                ' by 50 give deltaw 100 and deltah 25.
                Dim deltaw As Double = (_elements.BottomRightPoint.X - _elements.TopLeftPoint.X - _rectangle.Width) / 2
                Dim deltah As Double = (_elements.TopLeftPoint.Y - _elements.BottomRightPoint.Y - _rectangle.Height) / 2
                rect.X = _transform.TransformToScreen(New PointF(_elements.TopLeftPoint.X + deltaw, _elements.TopLeftPoint.Y - deltah), _elements.TopLeftPoint, _elements.BottomRightPoint).X
                rect.Y = _transform.TransformToScreen(New PointF(_elements.TopLeftPoint.X + deltaw, _elements.TopLeftPoint.Y - deltah), _elements.TopLeftPoint, _elements.BottomRightPoint).Y
                ' The integer Rectangle rounds these pixel sizes and the corner position computed
                ' above.
                rect.Width = _rectangle.Width * _transform.ZoomValue
                rect.Height = _rectangle.Height * _transform.ZoomValue
                Using br As New SolidBrush(Color.Yellow)
                    e.Graphics.FillRectangle(br, rect)
                End Using
                Using pn As New Pen(Color.Red, 3)
                    e.Graphics.DrawRectangle(pn, rect)
                End Using
            End If
        End If

        ' More than ten elements are drawn without anti-aliasing; ten or fewer get anti-aliasing
        ' and high-quality compositing.
        If _elements.Count > 10 Then
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.None
            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.Default
        Else
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        End If

        _elements.Draw(_transform, _isfocused, New PointF(_oldmousex, _oldmousey), e.Graphics, _filtered)
        ' Labels and errors take the polygons' extent corners so all three collections share one
        ' coordinate origin.
        _labels.BottomRightPoint = _elements.BottomRightPoint
        _labels.TopLeftPoint = _elements.TopLeftPoint
        _labels.Draw(_transform, _isfocused, New PointF(_oldmousex, _oldmousey), e.Graphics)
        If _showerrors Then
            _errors.BottomRightPoint = _elements.BottomRightPoint
            _errors.TopLeftPoint = _elements.TopLeftPoint
            _errors.Draw(_transform, _isfocused, New PointF(_oldmousex, _oldmousey), e.Graphics)
        End If
        ' The ruler runs from the press point to the last pointer position, labelled with its
        ' length at the midpoint.
        If measuring Then
            Dim ptm As New PointF
            ' Midpoint of the ruler in client pixels, minus the pan because the Graphics is
            ' translated.
            ptm.X = rulerx + ((_oldmousex - rulerx) / 2) - _transform.PanPositionX
            ptm.Y = rulery + ((_oldmousey - rulery) / 2) - _transform.PanPositionY

            Dim rot_ang As Double
            ' A vertical ruler leaves the angle at 0; Atan keeps it within -90 to 90 degrees, so
            ' the label is never upside down.
            If (_oldmousex - rulerx) <> 0 Then
                rot_ang = Math.Atan((_oldmousey - rulery) / (_oldmousex - rulerx))
                rot_ang = rot_ang * 180 / Math.PI
            End If
            ' Pixel length divided by the zoom gives world units. Example: a 300 by 400 pixel drag
            ' is 500 pixels, which at zoom 2 shows 250.00.
            Dim distance As Double = Math.Sqrt((_oldmousey - rulery) ^ 2 + (_oldmousex - rulerx) ^ 2) / _transform.ZoomValue
            Using pn As New Pen(Color.LightSeaGreen, 2)
                e.Graphics.DrawLine(pn, rulerx - _transform.PanPositionX, rulery - _transform.PanPositionY, _oldmousex - _transform.PanPositionX, _oldmousey - _transform.PanPositionY)
            End Using
            ' The white box is drawn before the text so the text stays readable over the map.
            DrawRotatedRectangle(e.Graphics, "[ " & FormatNumber(distance, 2, TriState.False, TriState.False, TriState.False) & " m]", rot_ang, ptm.X, ptm.Y)
            DrawRotatedText(e.Graphics, "[ " & FormatNumber(distance, 2, TriState.False, TriState.False, TriState.False) & " m]", rot_ang, ptm.X, ptm.Y)
        End If
        ' While a rotate drag is active, a line is drawn from its start point to the pointer.
        If rotating Then
            Dim rot_ang As Double
            If (_oldmousex - rulerx) <> 0 Then
                rot_ang = Math.Atan((_oldmousey - rulery) / (_oldmousex - rulerx))
                rot_ang = rot_ang * 180 / Math.PI
            End If
            Using pn As New Pen(Color.LightSeaGreen, 2)
                e.Graphics.DrawLine(pn, rotatex - _transform.PanPositionX, rotatey - _transform.PanPositionY, _oldmousex - _transform.PanPositionX, _oldmousey - _transform.PanPositionY)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Fills a white box the size of the measured text, centred on (cx, cy) and turned by angle
    ''' degrees about that point, as the background for DrawRotatedText.
    ''' </summary>
    Private Sub DrawRotatedRectangle(ByVal gr As Graphics, ByVal txt As String, ByVal angle As Single, ByVal cx As Double, ByVal cy As Double)
        Dim bounds As New System.Drawing.StringFormat
        bounds.Alignment = StringAlignment.Center
        bounds.LineAlignment = StringAlignment.Center
        Dim gr_path As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Alternate)

        Dim x0 As Integer = cx
        Dim y0 As Integer = cy
        Dim string_size As SizeF
        Using fnt As New Font("Arial", 10, FontStyle.Regular)
            string_size = gr.MeasureString(txt, fnt)
        End Using
        ' Centred on the unrounded point, while the rotation below pivots on the integer-converted
        ' one.
        gr_path.AddRectangle(New RectangleF(cx - (string_size.Width / 2), cy - (string_size.Height / 2), string_size.Width, string_size.Height))
        Dim rotate_at As New Drawing2D.Matrix()
        rotate_at.RotateAt(angle, New PointF(x0, y0))
        gr_path.Transform(rotate_at)
        gr.FillPath(Brushes.White, gr_path)
        gr.DrawPath(Pens.White, gr_path)
        rotate_at.Dispose()
        gr_path.Dispose()
        bounds.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the text as a path centred on (cx, cy) and turns it by angle degrees about that point,
    ''' matching DrawRotatedRectangle.
    ''' </summary>
    Private Sub DrawRotatedText(ByVal gr As Graphics, ByVal txt As String, ByVal angle As Single, ByVal cx As Double, ByVal cy As Double)
        Dim bounds As New System.Drawing.StringFormat
        bounds.Alignment = StringAlignment.Center
        bounds.LineAlignment = StringAlignment.Center
        Dim gr_path As New Drawing2D.GraphicsPath(Drawing2D.FillMode.Alternate)
        Dim x0 As Integer = cx
        Dim y0 As Integer = cy
        Using ff As New FontFamily("Arial")
            ' The centred StringFormat places the string's middle at the given point.
            gr_path.AddString(txt, ff, FontStyle.Regular, 10, New PointF(x0, y0), bounds)
        End Using
        Dim rotate_at As New Drawing2D.Matrix()
        rotate_at.RotateAt(angle, New PointF(x0, y0))
        gr_path.Transform(rotate_at)
        gr.FillPath(Brushes.Black, gr_path)
        gr.DrawPath(Pens.Black, gr_path)
        rotate_at.Dispose()
        gr_path.Dispose()
        bounds.Dispose()
    End Sub
    ''' <summary>
    ''' Recomputes the fit scale and resets the pan to centre the extent for the new size; ZoomValue
    ''' keeps its current value.
    ''' </summary>
    Private Sub MapControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        _transform.CalculateScale(New SizeF(Me.Width, Me.Height), _elements.TopLeftPoint, _elements.BottomRightPoint)
    End Sub

    ''' <summary>
    ''' Any button release ends ruler, pan, move and rotate drags.
    ''' </summary>
    Private Sub MapControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        measuring = False
        moving = False
        rotating = False
    End Sub
    ''' <summary>
    ''' A forward wheel turn zooms in and any other delta zooms out, by 1.5 with the same limits and
    ''' fixed top-left pixel as ButtonSelect.
    ''' </summary>
    Private Sub MapControl_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            Dim s As String = CalculateStringScale()
            If s = "1:NaN" Then
                Exit Sub
            End If
            If CInt(Split(s, ":")(1)) < 2 Then
                Exit Sub
            End If
            _transform.ZoomValue = _transform.ZoomValue * 1.5
            _transform.PanPositionX = _transform.PanPositionX * 1.5
            _transform.PanPositionY = _transform.PanPositionY * 1.5
            Me.Invalidate()
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "zoominGDI.cur")
        Else
            Dim s As String = CalculateStringScale()
            If s = "1:NaN" Then
                Exit Sub
            End If
            If CInt(Split(s, ":")(1)) > 500000 Then
                Exit Sub
            End If
            _transform.ZoomValue = _transform.ZoomValue / 1.5
            _transform.PanPositionX = _transform.PanPositionX / 1.5
            _transform.PanPositionY = _transform.PanPositionY / 1.5

            Me.Invalidate()
            Me.Cursor = Utils.ResourcesTools.LoadCursor(System.Type.GetType("GenerareCP.MapControl"), "zoomoutGDI.cur")
        End If

    End Sub
End Class
