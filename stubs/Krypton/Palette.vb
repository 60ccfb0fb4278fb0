' Stand-in for the ComponentFactory Krypton Toolkit: enums, palette settings, values and shared drawing,
' written from this program's callers. Enum members are the ones the program names; the designers set
' the rest through CType(N, Enum).
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum InheritBool
        [True] = 1
        [False] = 2
    End Enum

    Public Enum ButtonEnabled
        Container = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum ButtonCheckState
        NotCheckButton = 0
        Unchecked = 1
        Checked = 2
    End Enum

    ' 5 and 6 (set through CType) are the left and right tip arrows.
    Public Enum PaletteButtonSpecStyle
        RibbonMinimize = 21
        RibbonExpand = 22
    End Enum

    Public Enum HeaderStyle
        Secondary = 1
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum PaletteRelativeAlign
        Near = 1
    End Enum

    ' Inherit (the default) puts a button spec on the far (right) edge.
    Public Enum PaletteRelativeEdgeAlign
        Inherit = 0
        Near = 1
    End Enum

    Public Enum PaletteMode
        Office2007Black = 1
        Office2010Blue
        Office2010Silver
        SparkleBlue
        SparkleOrange
    End Enum

    Public Enum PaletteModeManager
        Office2007Black = 1
        Office2010Blue
        Office2010Silver
        SparkleBlue
        SparkleOrange
    End Enum

    Public Enum PaletteColorStyle
        ControlGroupTask = 1
        GlassTrackingSimple
        LinearShadow
        LinearSigmaRight
        OneNote
        QuarterPhase
        RectangularGradientBorder
        SparkleApplication
        SparkleOrange
    End Enum

    Public Enum PaletteButtonStyle
        ButtonSpec = 1
        Cluster
        Standalone
    End Enum

    Public Enum PaletteBackStyle
        HeaderSecondaryForm = 1
        PanelAlternate
    End Enum

    Public Enum PaletteBorderStyle
        HeaderSecondaryForm = 1
    End Enum

    Public Enum PaletteImageEffect
        Inherit = 0
    End Enum

    Public Enum PaletteImageStyle
        Inherit = 0
    End Enum

    Public Enum KryptonLinkBehavior
        HoverUnderline = 1
    End Enum

    ' Palette settings: plain holders that the controls read when they paint. Empty colours, Nothing
    ' fonts, 0 enums and -1 paddings mean "not set".
    Public Class PaletteBack
        Public Property Color1 As Color
        Public Property ColorStyle As PaletteColorStyle
        Public Property Draw As InheritBool
        Public Property Image As Image
        Public Property ImageStyle As PaletteImageStyle
    End Class

    Public Class PaletteBorder
        Public Property Color1 As Color
        Public Property Color2 As Color
        Public Property ColorStyle As PaletteColorStyle
        Public Property Draw As InheritBool
        Public Property DrawBorders As PaletteDrawBorders = PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom Or PaletteDrawBorders.Left Or PaletteDrawBorders.Right
        Public Property Rounding As Integer
    End Class

    Public Class PaletteContentText
        Public Property Font As Font
        Public Property Color1 As Color
        Public Property TextH As PaletteRelativeAlign
    End Class

    Public Class PaletteContentImage
        Public Property ImageH As PaletteRelativeAlign
        Public Property Effect As PaletteImageEffect
    End Class

    Public Class PaletteContent
        Public Property DrawFocus As InheritBool
        Public Property Padding As Padding = New Padding(-1)
        Public ReadOnly Property ShortText As New PaletteContentText
        Public ReadOnly Property Image As New PaletteContentImage
    End Class

    Public Class PaletteTriple
        Public ReadOnly Property Back As New PaletteBack
        Public ReadOnly Property Border As New PaletteBorder
        Public ReadOnly Property Content As New PaletteContent
    End Class

    Public Class PaletteHeaderGroupState
        Inherits PaletteTriple
        Public ReadOnly Property HeaderPrimary As PaletteTriple
        Friend Sub New(headerPrimary As PaletteTriple)
            Me.HeaderPrimary = headerPrimary
        End Sub
    End Class

    ' Text and Image of a button or link; Text is the owner control's own Text.
    Public Class ButtonValues
        Private ReadOnly _owner As Control
        Private _image As Image
        Friend Sub New(owner As Control)
            _owner = owner
        End Sub
        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                _owner.Invalidate()
            End Set
        End Property
    End Class

    ' Heading, Description and Image of a header.
    Public Class HeaderValues
        ''' <summary>
        ''' Heading and Description start empty here and a Nothing value is stored as "", whereas
        ''' Krypton's HeaderValues default to "Heading" and "Description".
        ''' </summary>
        Private _heading As String = "", _description As String = "", _image As Image
        Friend Changed As Action
        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(value As String)
                _heading = If(value, "")
                Changed?.Invoke()
            End Set
        End Property
        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = If(value, "")
                Changed?.Invoke()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    ' Colours and drawing shared by the controls (an Office-like light blue look).
    Friend Module Theme
        Friend ReadOnly TextColor As Color = Color.FromArgb(30, 57, 91)
        Friend ReadOnly BorderColor As Color = Color.FromArgb(140, 158, 186)
        Friend ReadOnly PanelColor As Color = Color.FromArgb(247, 249, 252)
        Friend ReadOnly DarkPanel As Color = Color.FromArgb(44, 62, 88)
        Friend ReadOnly NormalTop As Color = Color.FromArgb(252, 253, 255), NormalBottom As Color = Color.FromArgb(218, 227, 240)
        Friend ReadOnly HeaderTop As Color = Color.FromArgb(236, 242, 250), HeaderBottom As Color = Color.FromArgb(196, 211, 232)
        Friend ReadOnly HoverTop As Color = Color.FromArgb(255, 249, 222), HoverBottom As Color = Color.FromArgb(255, 220, 120)
        Friend ReadOnly PressTop As Color = Color.FromArgb(255, 210, 140), PressBottom As Color = Color.FromArgb(245, 170, 80)
        Friend Const Flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.HidePrefix

        ' The first colour that is set.
        Friend Function Pick(ParamArray colors() As Color) As Color
            For Each c In colors
                If Not c.IsEmpty Then Return c
            Next
            Return TextColor
        End Function

        ' Fills r with a top-to-bottom gradient laid over span (the whole owner, so pieces line up).
        Friend Sub Fill(g As Graphics, r As Rectangle, top As Color, bottom As Color, Optional span As Rectangle = Nothing)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            If span.Height <= 0 Then span = r
            Using b As New LinearGradientBrush(New Rectangle(span.X, span.Y - 1, Math.Max(1, span.Width), span.Height + 2), top, bottom, LinearGradientMode.Vertical)
                g.FillRectangle(b, r)
            End Using
        End Sub

        Friend Sub Edges(g As Graphics, r As Rectangle, edges As PaletteDrawBorders, c As Color)
            Using p As New Pen(c)
                If (edges And PaletteDrawBorders.Top) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top)
                If (edges And PaletteDrawBorders.Bottom) <> 0 Then g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                If (edges And PaletteDrawBorders.Left) <> 0 Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1)
                If (edges And PaletteDrawBorders.Right) <> 0 Then g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
            End Using
        End Sub

        ' Image then text, either from the left (near, after pad pixels) or centred as one block.
        Friend Sub DrawContent(g As Graphics, r As Rectangle, text As String, image As Image, font As Font, c As Color, near As Boolean, pad As Integer)
            Dim img As Size = Size.Empty
            If image IsNot Nothing Then
                Dim side = Math.Max(1, Math.Min(r.Height - 4, 48))
                img = If(image.Width <= side AndAlso image.Height <= side, image.Size, New Size(side, side))
            End If
            Dim ts = If(String.IsNullOrEmpty(text), Size.Empty, TextRenderer.MeasureText(g, text, font, r.Size, Flags))
            Dim gap = If(img.Width > 0 AndAlso ts.Width > 0, 4, 0)
            Dim x = If(near, r.Left + pad, r.Left + (r.Width - img.Width - gap - ts.Width) \ 2)
            If image IsNot Nothing Then g.DrawImage(image, New Rectangle(x, r.Top + (r.Height - img.Height) \ 2, img.Width, img.Height))
            x += img.Width + gap
            If ts.Width > 0 Then TextRenderer.DrawText(g, text, font, New Rectangle(x, r.Top, Math.Max(0, r.Right - x), r.Height), c, Flags Or TextFormatFlags.Left)
        End Sub

        ' Glyphs of button specs: 21 minimize (up chevron), 22 expand (down chevron), 5/6 left/right arrows.
        Friend Sub Glyph(g As Graphics, r As Rectangle, type As Integer, c As Color)
            Dim cx = r.Left + r.Width \ 2, cy = r.Top + r.Height \ 2, s = Math.Max(3, Math.Min(r.Width, r.Height) \ 4)
            Dim old = g.SmoothingMode
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using p As New Pen(c, 2), b As New SolidBrush(c)
                Select Case type
                    Case 21 : g.DrawLines(p, {New Point(cx - s, cy + s \ 2), New Point(cx, cy - s \ 2), New Point(cx + s, cy + s \ 2)})
                    Case 22 : g.DrawLines(p, {New Point(cx - s, cy - s \ 2), New Point(cx, cy + s \ 2), New Point(cx + s, cy - s \ 2)})
                    Case 5 : g.FillPolygon(b, {New Point(cx + s \ 2, cy - s), New Point(cx + s \ 2, cy + s), New Point(cx - s \ 2 - 1, cy)})
                    Case 6 : g.FillPolygon(b, {New Point(cx - s \ 2, cy - s), New Point(cx - s \ 2, cy + s), New Point(cx + s \ 2 + 1, cy)})
                    Case Else : g.FillEllipse(b, cx - 2, cy - 2, 4, 4)
                End Select
            End Using
            g.SmoothingMode = old
        End Sub
    End Module

End Namespace
