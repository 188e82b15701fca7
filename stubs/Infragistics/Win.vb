' Stand-in for the Infragistics control suite (Infragistics.Win): appearances, colour schemes
' and the enums that style the controls. Styling is kept, not rendered.
Namespace Win
    Public Enum GradientStyle
        Horizontal
        Vertical
        ForwardDiagonal
    End Enum

    Public Enum TextTrimming
        EllipsisCharacter
    End Enum

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        Solid
        InsetSoft
        Dotted
    End Enum

    Public Enum VAlign
        Middle
    End Enum

    Public Enum ToolTipImage
        [Default]
        [Error]
    End Enum

    Public Enum ToolTipDisplayStyle
        BalloonTip
    End Enum

    Public Enum Office2007ColorScheme
        Blue
        Black
        Silver
    End Enum

    ''' <summary>The Office 2007 colour scheme the controls are drawn in, and its named colours.</summary>
    Public Class Office2007ColorTable
        Public Shared Property ColorScheme As Office2007ColorScheme = Office2007ColorScheme.Blue

        Public Class Colors
            ''' <summary>
            ''' These colours are fixed and ignore ColorScheme in this stub, where Infragistics
            ''' answers with the colours of the scheme in force.
            ''' </summary>
            Public Shared ReadOnly Property TabSelectedGradientDark As Color
                Get
                    Return Color.FromArgb(255, 189, 105)
                End Get
            End Property

            Public Shared ReadOnly Property OutlookNavPaneGroupHeaderGradientLight As Color
                Get
                    Return Color.FromArgb(227, 239, 255)
                End Get
            End Property

            Public Shared ReadOnly Property OutlookNavPaneCurrentGroupHeaderGradientDark As Color
                Get
                    Return Color.FromArgb(101, 147, 207)
                End Get
            End Property

            Public Shared ReadOnly Property OutlookNavPaneCurrentGroupHeaderForecolor As Color
                Get
                    Return Color.FromArgb(21, 66, 139)
                End Get
            End Property
        End Class
    End Class

    Public Class FontData
        Public Property BoldAsString As String
        Public Property Bold As DefaultableBoolean
        Public Property SizeInPoints As Single
    End Class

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
        Public Property TextVAlign As VAlign
        Public Property TextTrimming As TextTrimming
        Public ReadOnly Property FontData As New FontData
    End Class
End Namespace

Namespace [Shared]
    ''' <summary>Says which property of a sub-object changed.</summary>
    Public Class PropChangeInfo
        Public ReadOnly Property Source As Object
        Public ReadOnly Property PropId As Object

        Public Sub New(ByVal objSource As Object, ByVal objPropId As Object)
            Source = objSource
            PropId = objPropId
        End Sub
    End Class
End Namespace
