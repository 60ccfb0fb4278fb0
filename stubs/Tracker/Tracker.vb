' Stand-in for the Tracker usage-graph control: a line graph of percentages that scrolls left over a grid,
' written from this program's callers.
Namespace Tracker

    Public Class Tracker
        Inherits Control
        Private Const StepX As Integer = 3
        Private ReadOnly _values As New List(Of Integer)
        Private _grid As Integer = 15, _offset As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            BackColor = Color.Black
            ForeColor = Color.Lime
        End Sub

        ' The grid spacing in pixels.
        Public Property Grid As Integer
            Get
                Return _grid
            End Get
            Set(value As Integer)
                _grid = Math.Max(2, value) : Invalidate()
            End Set
        End Property

        ' Appends a percentage (clamped to 0-100) at the right edge, scrolls the graph and grid one step
        ' to the left, and repaints. Call it on the UI thread.
        Public Sub AddValue(ByVal Value As Integer)
            _values.Add(Math.Max(0, Math.Min(100, Value)))
            Dim keep = Width \ StepX + 2
            If _values.Count > keep Then _values.RemoveRange(0, _values.Count - keep)
            _offset = (_offset + StepX) Mod _grid
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Using p As New Pen(Color.FromArgb(0, 110, 60))
                For x = _grid - _offset To Width - 1 Step _grid
                    g.DrawLine(p, x, 0, x, Height - 1)
                Next
                For y = Height - 1 To 0 Step -_grid
                    g.DrawLine(p, 0, y, Width - 1, y)
                Next
            End Using
            If _values.Count = 0 Then Return
            Dim pts(_values.Count - 1) As Point
            For i = 0 To _values.Count - 1
                pts(i) = New Point(Width - 1 - (_values.Count - 1 - i) * StepX, Height - 1 - _values(i) * (Height - 1) \ 100)
            Next
            Using p As New Pen(ForeColor, 1.5F)
                If pts.Length = 1 Then g.DrawLine(p, pts(0).X - 1, pts(0).Y, pts(0).X, pts(0).Y) Else g.DrawLines(p, pts)
            End Using
        End Sub
    End Class

End Namespace
