''' <summary>
''' Declares only the LibMarketingCalled event, which carries one message string.
''' </summary>
Public Interface Marketing

	Event LibMarketingCalled(ByVal message As String)

End Interface
