' Stand-in for the Infragistics control suite (Infragistics.Win): appearances and the enums that
' style the controls. Styling is kept, not rendered.
Namespace Win
    Public Enum GradientStyle
        Horizontal
        Vertical
        ForwardDiagonal
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    ''' <summary>A bag of style settings that a control keeps.</summary>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property Image As Object
        Public Property TextHAlignAsString As String
        Public Property TextVAlignAsString As String
        Public Property TextTrimming As TextTrimming
    End Class
End Namespace
