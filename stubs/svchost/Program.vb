' Stands in for Windows' service host program: the image that the seeded Windows services name, so that the
' Services Manager reads its company from a real file. It runs no service.
Namespace SvcHost

    Module Program

        Sub Main()
        End Sub

    End Module

End Namespace
