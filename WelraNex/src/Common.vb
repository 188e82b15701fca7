''' <summary>
''' Declares connection handling as Subs, plus saving a connection string and a string Encrypt and
''' Decrypt pair.
''' </summary>
Public Interface Common

	Event LibCommonCalled(ByVal message As String)

	Sub ClientConnect()

	Sub ClientDisconnect()

	Sub CheckConnection()

	Sub ConnectCN()

	Sub CloseCN()

	Sub SaveDatFile(ByVal strConnectionString As String)

	Function Encrypt(ByVal Source As String) As String

	Function Decrypt(ByVal Encrypted As String) As String

End Interface
