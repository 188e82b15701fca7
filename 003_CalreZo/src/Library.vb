Imports ADODB
Imports WelraNex.Library

Public Class Library
    Inherits MarshalByRefObject
    Implements WelraNex.Library
    Private Event LibCalled As LibLibraryCalledEventHandler Implements WelraNex.Library.LibLibraryCalled
End Class
