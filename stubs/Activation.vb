' Stand-in for the client of the maker's online activation service, a licence server that can't
' be reached here. Like any licence server stand-in it always refuses: it never answers "Pass".
Namespace com.privitrasystems.activation

    Public Class Activation

        Public Timeout As Integer

        Public Function CheckRegistration(ByVal ProductCode As String, ByVal RegisteredTo As String, ByVal RegisteredKey As Integer) As String
            Return "Refused"
        End Function

    End Class

End Namespace
