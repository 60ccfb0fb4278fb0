' Stand-in for the ComponentFactory Krypton Toolkit: headers, header button specs and groups,
' written from this program's callers.

Namespace ComponentFactory.Krypton.Toolkit

    ' A small button shown in a header. Without Text it draws a glyph chosen by Type.
    Public MustInherit Class ButtonSpec
        Inherits Component
        Private _text As String = "", _tip As String = "", _image As Image, _type As PaletteButtonSpecStyle
        Private _edge As PaletteRelativeEdgeAlign, _enabled As ButtonEnabled, _checked As ButtonCheckState, _visible As Boolean = True
        Friend Changed As Action
        Public Event Click As EventHandler
        Public Property Style As PaletteButtonStyle
        Public Property UniqueName As String = ""
        ' When set, a click opens this menu under the button.
        Public Property ContextMenuStrip As ContextMenuStrip

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "") : Changed?.Invoke()
            End Set
        End Property
        Public Property ToolTipBody As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = If(value, "") : Changed?.Invoke()
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Type As PaletteButtonSpecStyle
            Get
                Return _type
            End Get
            Set(value As PaletteButtonSpecStyle)
                _type = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Edge As PaletteRelativeEdgeAlign
            Get
                Return _edge
            End Get
            Set(value As PaletteRelativeEdgeAlign)
                _edge = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Enabled As ButtonEnabled
            Get
                Return _enabled
            End Get
            Set(value As ButtonEnabled)
                _enabled = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Checked As ButtonCheckState
            Get
                Return _checked
            End Get
            Set(value As ButtonCheckState)
                _checked = value : Changed?.Invoke()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed?.Invoke()
            End Set
        End Property

        ' Like a click: a check button flips Checked first, then Click is raised.
        Public Sub PerformClick()
            If _checked <> ButtonCheckState.NotCheckButton Then
                Checked = If(_checked = ButtonCheckState.Checked, ButtonCheckState.Unchecked, ButtonCheckState.Checked)
            End If
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecCollection(Of T As ButtonSpec)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Friend Changed As Action
        Public Sub AddRange(specs As T())
            For Each s In specs
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed?.Invoke()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Changed?.Invoke()
        End Sub
    End Class

    ' The control that shows one ButtonSpec inside a KryptonHeader.
    Friend Class SpecButton
        Inherits Control
        Friend ReadOnly Spec As ButtonSpec
        Private _hover, _down As Boolean

        Friend Sub New(spec As ButtonSpec)
            Me.Spec = spec
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Friend Function Measure(h As Integer) As Size
            If Spec.Text.Length = 0 AndAlso (Spec.Image Is Nothing OrElse Spec.Type <> 0) Then Return New Size(h, h)
            Dim w = 4 + If(Spec.Image Is Nothing, 0, Math.Min(Spec.Image.Width, h - 4) + 4)
            If Spec.Text.Length > 0 Then w += TextRenderer.MeasureText(Spec.Text, Font, Size.Empty, Flags).Width
            Return New Size(Math.Max(w, h), h)
        End Function

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True : Invalidate() : MyBase.OnMouseEnter(e)
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False : _down = False : Invalidate() : MyBase.OnMouseLeave(e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then _down = True : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Dim clicked = _down AndAlso ClientRectangle.Contains(e.Location)
            _down = False : Invalidate()
            MyBase.OnMouseUp(e)
            If clicked AndAlso Spec.Enabled <> ButtonEnabled.False Then
                Spec.PerformClick()
                If Spec.ContextMenuStrip IsNot Nothing AndAlso Not IsDisposed Then Spec.ContextMenuStrip.Show(Me, New Point(0, Height))
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, header = TryCast(Parent, KryptonHeader)
            If header IsNot Nothing Then header.PaintBack(g, ClientRectangle, New Rectangle(-Left, -Top, header.Width, header.Height))
            Dim pressed = _down OrElse Spec.Checked = ButtonCheckState.Checked
            If Enabled AndAlso (pressed OrElse _hover) Then
                Theme.Fill(g, ClientRectangle, If(pressed, PressTop, HoverTop), If(pressed, PressBottom, HoverBottom))
                Using p As New Pen(Color.FromArgb(194, 150, 70))
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            Dim fore = If(Enabled, TextColor, SystemColors.GrayText)
            If Spec.Text.Length = 0 AndAlso (Spec.Image Is Nothing OrElse Spec.Type <> 0) Then
                Glyph(g, ClientRectangle, Spec.Type, fore)
            Else
                DrawContent(g, ClientRectangle, Spec.Text, Spec.Image, Font, fore, False, 0)
            End If
        End Sub
    End Class

    ' A header strip: Values.Image, Values.Heading and Values.Description from the left, and the ButtonSpecs
    ' at the right edge (Edge = Near: after the heading), left to right in collection order.
    Public Class KryptonHeader
        Inherits Control
        Private ReadOnly _buttons As New List(Of SpecButton)
        Private _style As HeaderStyle, _allowTips As Boolean, _tips As ToolTip, _bold As Font
        Private _textRight As Integer = -1
        Friend SpecSource As IEnumerable(Of ButtonSpec)
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Of ButtonSpecAny)
        Public ReadOnly Property Values As New HeaderValues
        Public ReadOnly Property StateNormal As PaletteTriple
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Me.New(New PaletteTriple())
        End Sub

        Friend Sub New(state As PaletteTriple)
            StateNormal = state
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            SpecSource = ButtonSpecs
            ButtonSpecs.Changed = AddressOf SyncSpecs
            Values.Changed = AddressOf ArrangeSpecs
        End Sub

        Public Property HeaderStyle As HeaderStyle
            Get
                Return _style
            End Get
            Set(value As HeaderStyle)
                _style = value : Invalidate(True)
            End Set
        End Property

        Public Property AllowButtonSpecToolTips As Boolean
            Get
                Return _allowTips
            End Get
            Set(value As Boolean)
                _allowTips = value : ArrangeSpecs()
            End Set
        End Property

        Friend ReadOnly Property HeadingFont As Font
            Get
                If StateNormal.Content.ShortText.Font IsNot Nothing Then Return StateNormal.Content.ShortText.Font
                If _bold Is Nothing Then _bold = New Font(Font, FontStyle.Bold)
                Return _bold
            End Get
        End Property

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            _bold = Nothing : MyBase.OnFontChanged(e) : ArrangeSpecs()
        End Sub

        ' One SpecButton per spec, rebuilt when the collection changes.
        Friend Sub SyncSpecs()
            For Each b In _buttons
                Controls.Remove(b) : b.Dispose()
            Next
            _buttons.Clear()
            For Each s In SpecSource
                s.Changed = AddressOf ArrangeSpecs
                Dim b As New SpecButton(s)
                _buttons.Add(b) : Controls.Add(b)
            Next
            ArrangeSpecs()
        End Sub

        Private Function ContentLeft() As Integer
            Dim pad = StateNormal.Content.Padding.Left
            Return If(pad >= 0, pad, 6)
        End Function

        Private Function HeadingRight() As Integer
            Dim x = ContentLeft()
            If Values.Image IsNot Nothing Then x += Math.Min(Values.Image.Width, Math.Max(1, Height - 4)) + 4
            If Values.Heading.Length > 0 Then x += TextRenderer.MeasureText(Values.Heading, HeadingFont, Size.Empty, Flags).Width
            Return x
        End Function

        Friend Sub ArrangeSpecs()
            Dim h = Math.Max(8, Math.Min(Height - 6, 26)), y = (Height - h) \ 2
            Dim right = Width - 4, left = HeadingRight() + 8
            For i = _buttons.Count - 1 To 0 Step -1
                Dim b = _buttons(i)
                b.Visible = b.Spec.Visible
                b.Enabled = b.Spec.Enabled <> ButtonEnabled.False
                If b.Spec.Visible AndAlso b.Spec.Edge <> PaletteRelativeEdgeAlign.Near Then
                    Dim w = b.Measure(h).Width
                    right -= w : b.SetBounds(right, y, w, h)
                End If
            Next
            For Each b In _buttons
                If b.Spec.Visible AndAlso b.Spec.Edge = PaletteRelativeEdgeAlign.Near Then
                    Dim w = b.Measure(h).Width
                    b.SetBounds(left, y, w, h) : left += w
                End If
            Next
            For Each b In _buttons
                Dim tip = If(_allowTips, b.Spec.ToolTipBody, "")
                If tip.Length > 0 AndAlso _tips Is Nothing Then _tips = New ToolTip()
                If _tips IsNot Nothing Then _tips.SetToolTip(b, tip)
                b.Invalidate()
            Next
            _textRight = right
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e) : ArrangeSpecs()
        End Sub

        Friend Sub PaintBack(g As Graphics, r As Rectangle, span As Rectangle)
            Dim c = StateNormal.Back.Color1
            If Not c.IsEmpty Then
                Using b As New SolidBrush(c)
                    g.FillRectangle(b, r)
                End Using
            ElseIf _style = HeaderStyle.Secondary Then
                Fill(g, r, NormalTop, NormalBottom, span)
            Else
                Fill(g, r, HeaderTop, HeaderBottom, span)
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            PaintBack(g, ClientRectangle, ClientRectangle)
            Dim x = ContentLeft(), right = If(_textRight < 0, Width, _textRight)
            Dim img = Values.Image
            If img IsNot Nothing Then
                Dim side = Math.Min(Math.Max(img.Width, img.Height), Math.Max(1, Height - 4))
                g.DrawImage(img, New Rectangle(x, (Height - side) \ 2, side, side))
                x += side + 4
            End If
            Dim fore = Pick(StateNormal.Content.ShortText.Color1)
            If Values.Heading.Length > 0 Then
                TextRenderer.DrawText(g, Values.Heading, HeadingFont, New Rectangle(x, 0, Math.Max(0, right - x), Height), fore, Flags Or TextFormatFlags.Left)
                x += TextRenderer.MeasureText(g, Values.Heading, HeadingFont, Size.Empty, Flags).Width + 10
            End If
            If Values.Description.Length > 0 AndAlso x < right Then
                ' The description is drawn in a fixed colour here, not from the palette's
                ' long-text settings as Krypton does.
                TextRenderer.DrawText(g, Values.Description, Font, New Rectangle(x, 0, right - x, Height), Color.FromArgb(70, 90, 120), Flags Or TextFormatFlags.Left)
            End If
            Edges(g, ClientRectangle, StateNormal.Border.DrawBorders, BorderColor)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _tips IsNot Nothing Then _tips.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' The area of a group that holds the child controls.
    Public Class KryptonGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A Panel inside a 1-pixel frame whose drawn edges are StateNormal.Border.DrawBorders. A group with a
    ' background picture gets a dark backdrop, so the light text laid over that picture stays readable
    ' when the art is blank.
    Public Class KryptonGroup
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly _state As PaletteTriple
        Public ReadOnly Property Panel As New KryptonGroupPanel
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Me.New(New PaletteTriple())
        End Sub

        Friend Sub New(state As PaletteTriple)
            _state = state
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Panel.BackColor = PanelColor
            BackColor = PanelColor
            Controls.Add(Panel)
        End Sub

        Public ReadOnly Property StateNormal As PaletteTriple
            Get
                Return _state
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim back = _state.Back
            If back.Image IsNot Nothing Then
                Panel.BackgroundImage = back.Image
                Panel.BackgroundImageLayout = ImageLayout.Stretch
                Panel.BackColor = DarkPanel
            End If
            ' Palette values are read only in EndInit, so changing StateNormal.Back after
            ' initialisation has no effect in this stub. Krypton repaints when its palette
            ' changes.
            If Not back.Color1.IsEmpty Then Panel.BackColor = back.Color1
            BackColor = Panel.BackColor
            Arrange()
            Invalidate()
        End Sub

        Protected Overridable Sub Arrange()
            Panel.SetBounds(1, 1, Math.Max(0, Width - 2), Math.Max(0, Height - 2))
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            Arrange() : MyBase.OnSizeChanged(e)
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            Arrange() : MyBase.OnLayout(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
            Edges(e.Graphics, ClientRectangle, _state.Border.DrawBorders, BorderColor)
        End Sub
    End Class

    ' A group with a primary header (ValuesPrimary, ButtonSpecs) on top and the Panel below it. The header
    ' height is fixed by its font, and the Panel fills exactly the rest inside the frame, so
    ' Size.Height - Panel.Height is the height of the collapsed group. A click on the header raises Click.
    Public Class KryptonHeaderGroup
        Inherits KryptonGroup
        Private ReadOnly _header As KryptonHeader
        Public ReadOnly Property ButtonSpecs As New ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        ''' <summary>
        ''' No secondary header is ever shown in this stub, even though this defaults to True.
        ''' Krypton shows the secondary header at the bottom of the group when this is True.
        ''' </summary>
        Public Property HeaderVisibleSecondary As Boolean = True
        ''' <summary>
        ''' Ignored here, so arrow button specs never collapse the group. In Krypton, this makes an
        ''' arrow spec collapse and expand the group automatically.
        ''' </summary>
        Public Property AutoCollapseArrow As Boolean = True
        ''' <summary>
        ''' Both this and GroupBorderStyle are ignored in this stub, where the group's look comes
        ''' only from StateNormal. Krypton draws the group with these styles.
        ''' </summary>
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property GroupBorderStyle As PaletteBorderStyle

        Public Sub New()
            MyBase.New(New PaletteHeaderGroupState(New PaletteTriple()))
            ' The group's HeaderPrimary palette is the inner header's own; a line parts it from the panel.
            _header = New KryptonHeader(StateNormal.HeaderPrimary) With {.TabStop = False}
            StateNormal.HeaderPrimary.Border.DrawBorders = PaletteDrawBorders.Bottom
            _header.SpecSource = ButtonSpecs
            ButtonSpecs.Changed = AddressOf _header.SyncSpecs
            AddHandler _header.Click, Sub(s, e) OnClick(e)
            Controls.Add(_header)
        End Sub

        Public Shadows ReadOnly Property StateNormal As PaletteHeaderGroupState
            Get
                Return CType(MyBase.StateNormal, PaletteHeaderGroupState)
            End Get
        End Property

        Public ReadOnly Property ValuesPrimary As HeaderValues
            Get
                Return _header.Values
            End Get
        End Property

        Public Property HeaderStylePrimary As HeaderStyle
            Get
                Return _header.HeaderStyle
            End Get
            Set(value As HeaderStyle)
                _header.HeaderStyle = value
            End Set
        End Property

        Public Property AllowButtonSpecToolTips As Boolean
            Get
                Return _header.AllowButtonSpecToolTips
            End Get
            Set(value As Boolean)
                _header.AllowButtonSpecToolTips = value
            End Set
        End Property

        Protected Overrides Sub Arrange()
            If _header Is Nothing Then Return
            Dim hh = Math.Max(24, _header.HeadingFont.Height + 10)
            ' A group shrunk below its full header height shows the header's bottom line as its edge.
            _header.SetBounds(1, 1, Math.Max(0, Width - 2), Math.Min(hh, Math.Max(0, Height - 1)))
            Panel.SetBounds(1, 1 + hh, Math.Max(0, Width - 2), Math.Max(0, Height - hh - 2))
        End Sub
    End Class

End Namespace
