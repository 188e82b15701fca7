''' <summary>
''' Declares AddSMTPEMail, which takes recipient, sender name, subject, text body and HTML body, and
''' a parameterless ProcessSMTPMessages; both return Integer.
''' </summary>
Public Interface EMail

	Event LibEMailCalled(ByVal message As String)

	Function ProcessSMTPMessages() As Integer

	Function AddSMTPEMail(ByVal strToEMail As String, ByVal strFromName As String, ByVal strSubject As String, ByVal strBodyTXT As String, ByVal strBodyHTML As String) As Integer

End Interface
