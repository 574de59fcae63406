' Stand-in (the licence authority can't be had here): it refuses every key.
Public Class LicenceAuthority
    Public Shared Function Authenticate(ByVal key As String) As Boolean
        Return False
    End Function
End Class
