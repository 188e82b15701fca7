Imports ADODB

''' <summary>
''' Remotable class implementing WelraNex.Marketing; its only member is the interface's private
''' event.
''' </summary>
Public Class Marketing
    Inherits MarshalByRefObject
    Implements WelraNex.Marketing
    Private Event LibCalled As WelraNex.Marketing.LibMarketingCalledEventHandler Implements WelraNex.Marketing.LibMarketingCalled
End Class
