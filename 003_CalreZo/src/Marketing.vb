Imports ADODB
Imports WelraNex.Marketing

Public Class Marketing
    Inherits MarshalByRefObject
    Implements WelraNex.Marketing
    Private Event LibCalled As LibMarketingCalledEventHandler Implements WelraNex.Marketing.LibMarketingCalled
End Class
