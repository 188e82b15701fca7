' Main pins the current thread's formatting and resource culture to Australian English, affecting
' only this thread.
Imports System.Windows.Forms
Imports WelraNex
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Threading
Imports System.Resources


Public Class classCulture


    Public Shared Sub Main()

        ' Passing False ignores the user's regional overrides, so dates and numbers use stock
        ' en-AU formats.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-AU", False)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-AU", False)


    End Sub


End Class
