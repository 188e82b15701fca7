' Stand-in for the Infragistics control suite: status bar, progress bar, tool tips, tabbed MDI
' and spell checker. The bars show their text and value; the managers keep their settings.
Imports System.Collections.ObjectModel

Namespace Win.UltraWinStatusBar
    Public Enum ViewStyle
        OutlookNavigationPane
    End Enum

    Public Enum PanelStyle
        Text
        DateTime
    End Enum

    Public Class UltraStatusPanel
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Style As PanelStyle
        Public Property Width As Integer = 100
        Public ReadOnly Property ProgressBarInfo As New ProgressBarInfo
    End Class

    Public Class ProgressBarInfo
        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
        Public Property Value As Integer
    End Class

    ''' <summary>A status bar that shows its text and the text of its panels.</summary>
    Public Class UltraStatusBar
        Inherits StatusStrip

        Public Property ViewStyle As ViewStyle
        Public ReadOnly Property Panels As New PanelsCollection(Me)

        Public Class PanelsCollection
            Inherits Collection(Of UltraStatusPanel)

            Private ReadOnly bar As UltraStatusBar

            Friend Sub New(ByVal owner As UltraStatusBar)
                bar = owner
            End Sub

            ''' <summary>
            ''' Only AddRange also puts a label on the bar; a panel given to Add directly is kept in
            ''' the collection but never shown, unlike Infragistics.
            ''' </summary>
            Public Sub AddRange(ByVal panels As UltraStatusPanel())
                For Each panel As UltraStatusPanel In panels
                    Add(panel)
                    Dim strText As String = panel.Text
                    ' Text and time are copied once when added; later changes to the panel, its
                    ' Width and its ProgressBarInfo never reach the label, and the time is not
                    ' refreshed as the Infragistics date-time panel does.
                    If panel.Style = PanelStyle.DateTime Then strText = Date.Now.ToString()
                    bar.Items.Add(New ToolStripStatusLabel(strText) With {.Name = panel.Key})
                Next
            End Sub
        End Class
    End Class
End Namespace

Namespace Win.UltraWinProgressBar
    ''' <summary>A progress bar that shows its value.</summary>
    Public Class UltraProgressBar
        Inherits ProgressBar
    End Class
End Namespace

Namespace Win.UltraWinToolTip
    Public Class UltraToolTipInfo
        Public Property ToolTipText As String = ""
        Public Property ToolTipTitle As String = ""
        Public Property ToolTipImage As ToolTipImage
        Public Property Enabled As DefaultableBoolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal strText As String, ByVal enuImage As ToolTipImage, ByVal strTitle As String, ByVal enuEnabled As DefaultableBoolean)
            ToolTipText = strText
            ToolTipImage = enuImage
            ToolTipTitle = strTitle
            Enabled = enuEnabled
        End Sub
    End Class

    ''' <summary>Shows each control's tool tip through a Windows Forms tool tip.</summary>
    Public Class UltraToolTipManager
        Inherits Component

        Private ReadOnly tipShown As New ToolTip

        Public Property ContainingControl As ContainerControl
        Public Property DisplayStyle As ToolTipDisplayStyle
        Public Property ToolTipImage As ToolTipImage

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetUltraToolTip(ByVal ctl As Control, ByVal info As UltraToolTipInfo)
            ' Only the text is used; title, image and Enabled are ignored, so a tip set with
            ' Enabled False still shows, unlike Infragistics.
            tipShown.SetToolTip(ctl, info.ToolTipText)
        End Sub
    End Class
End Namespace

Namespace Win.UltraWinTabbedMdi
    Public Enum MdiClientBorderStyle
        Solid
    End Enum

    Public Enum ViewStyle
        Office2007
    End Enum

    Public Class TabGroupSettings
        Public Property TabOrientation As UltraWinTabs.TabOrientation
    End Class

    ''' <summary>Keeps the tabbed MDI settings; the MDI children show as ordinary child windows.</summary>
    Public Class UltraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Public Property AllowHorizontalTabGroups As Boolean
        Public Property AllowVerticalTabGroups As Boolean
        Public Property AllowNestedTabGroups As DefaultableBoolean
        Public Property BorderStyle As MdiClientBorderStyle
        Public Property MdiParent As Form
        Public Property Orientation As Orientation
        Public Property SplitterWidth As Integer
        Public Property ViewStyle As ViewStyle
        Public ReadOnly Property TabGroupSettings As New TabGroupSettings

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Win.UltraWinTabs
    Public Enum TabOrientation
        LeftTop
    End Enum
End Namespace

Namespace Win.UltraWinSpellChecker
    Public Enum SpellCheckingMode
        WinForms
    End Enum

    Public Enum UnderlineErrorsStyle
        DottedUnderline
    End Enum

    ''' <summary>Keeps its settings; no dictionary is served here, so nothing is marked.</summary>
    Public Class UltraSpellChecker
        Inherits Component
        Implements ISupportInitialize

        Public Property ContainingControl As ContainerControl
        Public Property Mode As SpellCheckingMode
        Public Property UnderlineSpellingErrorColor As Color
        Public Property UnderlineSpellingErrorStyle As UnderlineErrorsStyle

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>With no dictionary there is nothing to mark, so no dialog opens.</summary>
        Public Sub ShowSpellCheckDialog(ByVal ctl As Control)
        End Sub
    End Class
End Namespace
