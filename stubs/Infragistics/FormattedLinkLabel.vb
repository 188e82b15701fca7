' Stand-in for the Infragistics control suite (Infragistics.Win.FormattedLinkLabel): a link label
' that shows its value as text and raises LinkClicked.
Namespace Win.FormattedLinkLabel
    Public Enum TreatValueAs
        Html
    End Enum

    Public Class LinkClickedEventArgs
        Inherits EventArgs

        Public Property LinkText As String
        Public Property OpenLink As Boolean
    End Class

    Public Class UltraFormattedLinkLabel
        Inherits LinkLabel

        Public Property Appearance As Appearance
        Public Property TreatValueAs As TreatValueAs

        ''' <summary>The shown value; HTML tags are dropped from the text shown.</summary>
        Public Property Value As Object
            Get
                Return Text
            End Get
            Set(ByVal objValue As Object)
                If objValue Is Nothing Then
                    Text = ""
                Else
                    Text = System.Text.RegularExpressions.Regex.Replace(objValue.ToString(), "<[^>]*>", "")
                End If
            End Set
        End Property

        Public Shadows Event LinkClicked(ByVal sender As Object, ByVal e As LinkClickedEventArgs)

        Protected Overrides Sub OnLinkClicked(ByVal e As LinkLabelLinkClickedEventArgs)
            MyBase.OnLinkClicked(e)
            RaiseEvent LinkClicked(Me, New LinkClickedEventArgs With {.LinkText = Text})
        End Sub
    End Class
End Namespace
