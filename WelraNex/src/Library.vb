''' <summary>
''' Declares only the LibLibraryCalled event, which carries one message string.
''' </summary>
Public Interface Library

	Event LibLibraryCalled(ByVal message As String)

End Interface
