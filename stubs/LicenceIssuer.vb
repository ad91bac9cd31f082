' STAND-IN for the maker's licence issuer, which can't be had here.
' It always refuses: it issues no activation code for any user, so modActivation accepts no code
' and the activation check stays in force.
Public Class LicenceIssuer

    ''' <summary>
    ''' The activation code issued for this user's copy: Nothing, since this stand-in issues none.
    ''' </summary>
    Public Shared Function IssuedCode(ByVal UserName As String) As Object
        Return Nothing
    End Function

End Class
