' Stand-in for the DogRock licence dongle. There is no dongle here: it always refuses.
Namespace DogRock
    Public Class Dog
        ''' <summary>Registration id read from the dongle; empty without one.</summary>
        Public Shared meHid As String = ""

        ''' <summary>"OK" only for a licensed dongle, so never here.</summary>
        Public Shared Function CheckR1Ok() As String
            Return "NO_DOG"
        End Function
    End Class
End Namespace
