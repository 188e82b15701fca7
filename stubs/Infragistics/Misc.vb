' Stand-in for the Infragistics control suite (Infragistics.Win.Misc): labels and group boxes.
Namespace Win.Misc
    Public Enum GroupBoxViewStyle
        VisualStudio2005
    End Enum

    Public Enum GroupBoxCaptionAlignment
        Near
    End Enum

    ''' <summary>A label that shows its text; its appearance is kept.</summary>
    Public Class UltraLabel
        Inherits Label

        Public Property Appearance As New Appearance
        Public Property WrapText As Boolean = True
        Public Property BorderStyleOuter As UIElementBorderStyle
    End Class

    ''' <summary>A group box whose caption is its text; its panel holds the controls.</summary>
    Public Class UltraExpandableGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property ViewStyle As GroupBoxViewStyle
        Public Property CaptionAlignment As GroupBoxCaptionAlignment
        Public Property ExpandedSize As Size
    End Class

    Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class
End Namespace
