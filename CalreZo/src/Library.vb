Imports ADODB

''' <summary>
''' Remotable class implementing WelraNex.Library, with no members beyond its interface event.
''' </summary>
Public Class Library
    Inherits MarshalByRefObject
    Implements WelraNex.Library
    Private Event LibCalled As WelraNex.Library.LibLibraryCalledEventHandler Implements WelraNex.Library.LibLibraryCalled
End Class
