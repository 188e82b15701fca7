' Stand-in for the RichTextBoxExtended control: a rich text box whose formatting toolbar is not
' shown. RichText is the box's RTF; plain text given to it is shown as it is.
Public Class RichTextBoxExtended
    Inherits RichTextBox

    Public Property DefaultFontName As String = "Arial"
    Public Property DefaultFontSize As Single = 10
    Public Property Location_AlignToolbar As Point
    Public Property Location_BoldToolbar As Point
    Public Property Location_FontToolbar As Point
    Public Property ShowFormattingToolbar As Boolean

    Public Property RichText As String
        Get
            Return Rtf
        End Get
        Set(ByVal value As String)
            If value IsNot Nothing AndAlso value.StartsWith("{\rtf") Then
                Rtf = value
            Else
                Text = value
            End If
        End Set
    End Property
End Class
