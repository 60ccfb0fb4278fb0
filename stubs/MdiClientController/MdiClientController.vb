' Stand-in for the SmartPCUtilities MdiClientController component: applies BackColor to the MDI client
' area of ParentForm and keeps BorderStyle and AutoScroll, written from this program's callers.

Namespace SmartPCUtilities.Components

    Public Class MdiClientController
        Inherits Component
        Private _form As Form
        Private _backColor As Color = SystemColors.AppWorkspace

        ' The MDI client exists only once IsMdiContainer is True, which the designer sets after this, so
        ' the settings are applied again when the form adds controls, creates its handle and loads.
        Public Property ParentForm As Form
            Get
                Return _form
            End Get
            Set(value As Form)
                If _form IsNot Nothing Then
                    RemoveHandler _form.ControlAdded, AddressOf FormChanged
                    RemoveHandler _form.HandleCreated, AddressOf FormChanged
                    RemoveHandler _form.Load, AddressOf FormChanged
                End If
                _form = value
                If _form IsNot Nothing Then
                    AddHandler _form.ControlAdded, AddressOf FormChanged
                    AddHandler _form.HandleCreated, AddressOf FormChanged
                    AddHandler _form.Load, AddressOf FormChanged
                End If
                Apply()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : Apply()
            End Set
        End Property

        ' BorderStyle and AutoScroll are kept only: an MdiClient offers no public way to change them, and
        ' Mono's keeps its own 2-pixel edge and shows scroll bars when a child reaches past its client area.
        Public Property BorderStyle As BorderStyle = BorderStyle.Fixed3D
        Public Property AutoScroll As Boolean = True

        Private Sub FormChanged(sender As Object, e As EventArgs)
            Apply()
        End Sub

        ' Never throws.
        Private Sub Apply()
            If _form Is Nothing Then Return
            Try
                For Each c As Control In _form.Controls
                    Dim client = TryCast(c, MdiClient)
                    If client Is Nothing Then Continue For
                    client.BackColor = _backColor
                Next
            Catch ex As Exception
            End Try
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then ParentForm = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
