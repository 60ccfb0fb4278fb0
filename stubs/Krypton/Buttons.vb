' Stand-in for the ComponentFactory Krypton Toolkit: buttons, links, labels, context menus and the manager,
' written from this program's callers.
Namespace ComponentFactory.Krypton.Toolkit

    ' A Button that paints Values.Text and Values.Image with the palette's font, colour and alignment.
    Public Class KryptonButton
        Inherits Button
        Private _hover, _down As Boolean
        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateNormal As New PaletteTriple
        Public ReadOnly Property StateDisabled As New PaletteTriple
        Public ReadOnly Property StatePressed As New PaletteTriple
        Public ReadOnly Property StateTracking As New PaletteTriple
        Public ReadOnly Property OverrideFocus As New PaletteTriple
        Public ReadOnly Property OverrideDefault As New PaletteTriple
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Values = New ButtonValues(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        ' Raises Click even while the form is hidden; Button.PerformClick does nothing then.
        Public Shadows Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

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
            _down = False : Invalidate() : MyBase.OnMouseUp(e)
        End Sub

        ''' <summary>
        ''' Focus and default-button looks are not drawn here. OverrideFocus, OverrideDefault and
        ''' PaletteMode are ignored, unlike Krypton, which applies them when the button has focus or
        ''' is the form's default button.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, n = StateNormal
            Dim st = If(Not Enabled, StateDisabled, If(_down, StatePressed, If(_hover, StateTracking, StateNormal)))
            Dim drawBack = If(st.Back.Draw <> 0, st.Back.Draw, n.Back.Draw) <> InheritBool.False
            If drawBack Then
                Theme.Fill(g, ClientRectangle, If(_down, PressTop, If(_hover, HoverTop, NormalTop)), If(_down, PressBottom, If(_hover, HoverBottom, NormalBottom)))
                Using p As New Pen(Pick(st.Border.Color1, n.Border.Color1, BorderColor))
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            ElseIf Text.Trim().Length = 0 Then
                ' A picture-only button: its art may be missing, so a dotted frame shows where it is.
                If _hover Then Theme.Fill(g, ClientRectangle, HoverTop, HoverBottom)
                Using p As New Pen(BorderColor) With {.DashStyle = DashStyle.Dot}
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            Dim font = If(st.Content.ShortText.Font, If(n.Content.ShortText.Font, Me.Font))
            Dim textH = If(st.Content.ShortText.TextH <> 0, st.Content.ShortText.TextH, n.Content.ShortText.TextH)
            Dim pad = If(st.Content.Padding.Left >= 0, st.Content.Padding.Left, If(n.Content.Padding.Left >= 0, n.Content.Padding.Left, 6))
            Dim fore = If(Enabled, Pick(st.Content.ShortText.Color1, n.Content.ShortText.Color1), SystemColors.GrayText)
            Theme.DrawContent(g, New Rectangle(0, 0, Width - ContentMargin, Height), Text, Values.Image, font, fore, textH = PaletteRelativeAlign.Near, pad)
        End Sub

        ' Room kept free on the right (for the drop arrow).
        Friend Overridable ReadOnly Property ContentMargin As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    ' A button that opens its KryptonContextMenu under itself when clicked.
    Public Class KryptonDropButton
        Inherits KryptonButton
        Public Property KryptonContextMenu As KryptonContextMenu
        Public Property Splitter As Boolean = True

        ''' <summary>
        ''' Splitter is ignored here: every click raises Click and then opens the menu. In Krypton,
        ''' a split drop button opens the menu only from its arrow part and raises Click from the
        ''' rest.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If KryptonContextMenu IsNot Nothing AndAlso IsHandleCreated AndAlso Visible Then KryptonContextMenu.Show(Me, New Point(0, Height))
        End Sub

        Friend Overrides ReadOnly Property ContentMargin As Integer
            Get
                Return 16
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x = Width - 12, y = Height \ 2 - 2
            Using b As New SolidBrush(If(Enabled, TextColor, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, {New Point(x - 4, y), New Point(x + 4, y), New Point(x, y + 4)})
            End Using
        End Sub
    End Class

    ' A link: shows Values.Text and Values.Image, and raises LinkClicked when clicked.
    Public Class KryptonLinkLabel
        Inherits Label
        Private _hover, _down As Boolean
        Public Event LinkClicked As EventHandler
        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateNormal As New PaletteContent
        Public ReadOnly Property OverrideFocus As New PaletteContent
        Public ReadOnly Property OverrideNotVisited As New PaletteContent
        Public ReadOnly Property OverridePressed As New PaletteContent
        Public Property LinkBehavior As KryptonLinkBehavior
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            Values = New ButtonValues(Me)
            Cursor = Cursors.Hand
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent LinkClicked(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True : Invalidate() : MyBase.OnMouseEnter(e)
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False : _down = False : Invalidate() : MyBase.OnMouseLeave(e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _down = True : Invalidate() : MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _down = False : Invalidate() : MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' OverrideFocus is ignored here, unlike Krypton, which uses it while the link has
            ' focus.
            Dim c = If(Not Enabled, SystemColors.GrayText, Pick(If(_down, OverridePressed.ShortText.Color1, Color.Empty),
                       OverrideNotVisited.ShortText.Color1, StateNormal.ShortText.Color1, Color.FromArgb(0, 84, 170)))
            ' NeverUnderline still underlines in this stub, since only HoverUnderline is tested.
            ' In Krypton, NeverUnderline never draws the underline.
            Dim underline = _hover OrElse LinkBehavior <> KryptonLinkBehavior.HoverUnderline
            Using f As New Font(Font, If(underline, Font.Style Or FontStyle.Underline, Font.Style))
                Theme.DrawContent(e.Graphics, ClientRectangle, Text, Values.Image, f, c, True, 0)
            End Using
        End Sub
    End Class

    ' A plain Label (no auto sizing of its own) with the palette properties the designers set.
    Public Class KryptonWrapLabel
        Inherits Label
        Public ReadOnly Property StateNormal As New PaletteContentText
        Public Property PaletteMode As PaletteMode
    End Class

    ' A thin line: the control's whole area is painted in the border colour.
    Public Class KryptonBorderEdge
        Inherits Control
        Public Property PaletteMode As PaletteMode
        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using b As New SolidBrush(BorderColor)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub
    End Class

    ' Holds the global palette choice only; the stand-in has one look.
    Public Class KryptonManager
        Inherits Component
        Public Property GlobalPaletteMode As PaletteModeManager
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public MustInherit Class KryptonContextMenuItemBase
        Inherits Component
        ' Adds this entry's menu items to a ContextMenuStrip that is being built.
        Friend MustOverride Sub AddTo(target As ToolStripItemCollection)
    End Class

    ' A menu of items; shown as a ContextMenuStrip that is rebuilt from the items each time it opens.
    Public Class KryptonContextMenu
        Inherits Component
        Private _strip As ContextMenuStrip
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Public Property PaletteMode As PaletteMode

        Friend Sub Show(owner As Control, location As Point)
            If _strip Is Nothing Then _strip = New ContextMenuStrip()
            _strip.Items.Clear()
            For Each item In Items
                item.AddTo(_strip.Items)
            Next
            _strip.Show(owner, location)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _strip IsNot Nothing Then _strip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Friend Overrides Sub AddTo(target As ToolStripItemCollection)
            For Each item In Items
                item.AddTo(target)
            Next
        End Sub
    End Class

    Public Class KryptonContextMenuSeparator
        Inherits KryptonContextMenuItemBase
        Friend Overrides Sub AddTo(target As ToolStripItemCollection)
            target.Add(New ToolStripSeparator())
        End Sub
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Event Click As EventHandler
        Public Property Text As String = ""
        Public Property Checked As Boolean
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Overrides Sub AddTo(target As ToolStripItemCollection)
            If Not Visible Then Return
            Dim item As New ToolStripMenuItem(Text) With {.Checked = Checked, .Enabled = Enabled}
            AddHandler item.Click, Sub(s, e) PerformClick()
            target.Add(item)
        End Sub
    End Class

End Namespace
