' Stand-in for the vendor's licence server, which can't be had here. It always refuses.
Public Class LicenceServer
    ''' <summary>Asks the server to register this computer with a software PIN; the answer is always no.</summary>
    Public Shared Function Register(ByVal ComputerID As String, ByVal SoftwarePIN As String, ByVal EMail As String) As Boolean
        Return False
    End Function
End Class
