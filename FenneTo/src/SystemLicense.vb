Imports IsLicenseDotNet
Imports ADODB

Public Class SystemLicense
    ''' <summary>
    ''' Returns text explaining why the key cannot be used, or "" otherwise. Callers treat "" as no
    ''' message to report.
    ''' </summary>
    Public Function ValidateLicense(ByVal strLicense As String) As String
        Dim license As IsLicenseDotNet.IsLicenseMgr
        Dim strL As String, nStatus As Integer, bVal As Boolean = False
        license = New IsLicenseMgr

        ' Define the product.
        license.DefineProduct(1, "DorvoTor" _
                            , CInt(My.Application.Info.Version.Major.ToString), CInt(My.Application.Info.Version.Minor.ToString), "LICENSE_SECURITY_KEY", "{00000000-0000-0000-0000-000000000000}")

        ' Validate the license number
        strL = license.ValidateLicense(strLicense)
        ' The error flags are tested first, so any of them overrides flags 4 and 2.
        nStatus = license.GetStatus()

        ' Look at message
        If IsTrue(nStatus, 8) Or _
             IsTrue(nStatus, 16) Or _
             IsTrue(nStatus, 32) Or _
            IsTrue(nStatus, 256) Or _
             IsTrue(nStatus, 128) Then
            ' For these error return message, it will explain the problem
            Return strL
        End If

        ' With flag 4, the text is returned only when flag 64 is also set.
        If IsTrue(nStatus, 4) Then
            ' Valid but can only be used on this machine because the license is locked to this machine.
            If IsTrue(nStatus, 64) Then
                Return strL
            Else
                Return ""
            End If
        End If

        If IsTrue(nStatus, 2) Then
            Return ""
        End If

        Return ""
    End Function
    ''' <summary>
    ''' True when nVal1 holds every bit of nVal2, or has no bits outside it. Status 12 with flag 8:
    ''' 12 And 8 = 8, true. Status 0 matches every flag, since 0 And n = 0.
    ''' </summary>
    Private Function IsTrue(ByVal nVal1 As Integer, ByVal nVal2 As Integer) As Boolean
        If ((nVal1 And nVal2) = nVal1 Or (nVal1 And nVal2) = nVal2) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function AddLicense(ByVal strLicense As String) As Integer
        CheckConnection()

        Dim objRecordSet As New ADODB.Recordset

        Try
            ' Only the first row of dblic is read or written.
            objRecordSet.Open("Select * From dblic", serverCN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If objRecordSet.BOF Or objRecordSet.EOF Then
                objRecordSet.AddNew()
                objRecordSet.Fields("licensekey").Value = strLicense
                objRecordSet.Update()
            Else
                objRecordSet.Fields("licensekey").Value = strLicense
                objRecordSet.Update()
            End If
            ' Any exception gives 0 and the error itself is dropped.
            Return 1
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Shared Function CheckDBLicense() As String
        CheckConnection()

        Dim objRecordSet As New ADODB.Recordset
        Dim msg As String
        Dim sl As SystemLicense

        sl = New SystemLicense

        Try
            objRecordSet.Open("Select * From dblic", serverCN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If objRecordSet.BOF Or objRecordSet.EOF Then
                objRecordSet = Nothing
                Return "No License set for Server. Please add a license."
            Else

                ' A NULL licensekey makes CStr throw, which lands in the catch.
                msg = sl.ValidateLicense(CStr(objRecordSet.Fields("licensekey").Value))
                If msg > "" Then
                    objRecordSet = Nothing
                    Return msg
                Else
                    objRecordSet = Nothing
                    Return ""
                End If
            End If
        Catch ex As Exception
            ' Any failure in the block gives this message, not only a missing table.
            Return "Unable to find license database table. Please create or upgrade your database."
        End Try
    End Function
End Class
