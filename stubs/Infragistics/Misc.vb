' Stand-in for the Infragistics control suite (Infragistics.Win.Misc): labels and group boxes.
Namespace Win.Misc
    ''' <summary>A label that shows its text; its appearance is kept.</summary>
    Public Class UltraLabel
        Inherits Label

        Public Property Appearance As Appearance
    End Class
End Namespace
