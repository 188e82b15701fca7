Imports System.Threading

Public Class classCulture

    Public Shared Sub Main()
        ' CurrentCulture affects the Format, ie. Date/Time, Numbers, Currency     
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-AU", False)

        'CurrentUICulture lets you access ResourceManager which allows is to  
        ' dynamically load culture specific resources
        Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-AU", False)

    End Sub

End Class
