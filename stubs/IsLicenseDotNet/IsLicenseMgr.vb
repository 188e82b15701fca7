' Stand-in for the IsLicenseDotNet licence library, which is not to be had here. No key can be
' validated without it, so every key is refused: GetStatus answers the "invalid" error flag and
' ValidateLicense the message that says why. The server's licence check stays in force.
Public Class IsLicenseMgr
    Private Const STATUS_INVALID As Integer = 8

    Private strProduct As String = ""

    Public Sub DefineProduct(ByVal nProductID As Integer, ByVal strProductName As String, ByVal nMajorVersion As Integer, ByVal nMinorVersion As Integer, ByVal strSecurityKey As String, ByVal strProductGuid As String)
        strProduct = strProductName & " " & nMajorVersion & "." & nMinorVersion
    End Sub

    Public Function ValidateLicense(ByVal strLicense As String) As String
        Return "The license key for " & strProduct & " cannot be validated here: the licence library is not available."
    End Function

    Public Function GetStatus() As Integer
        Return STATUS_INVALID
    End Function
End Class
