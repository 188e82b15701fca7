' Stand-in for the Infragistics control suite (Infragistics.Win.UltraWinExplorerBar): a bar that
' stacks its groups, each a caption over its items or its container control.
Imports System.Collections.ObjectModel

Namespace Win.UltraWinExplorerBar
    Public Enum GroupStyle
        ControlContainer
        HeaderControl
        ListView
        Office2007
        Sidebar
        SystemToolbar
    End Enum

    Public Enum UltraExplorerBarViewStyle
        Office2003
        Office2007
        Outlook
        OutlookNavigationPane
        OutlookNavigationPaneFolderPane
    End Enum

    Public Enum UltraExplorerBarStyle
        OutlookNavigationPane
    End Enum

    Public Class GroupSettings
        Public Property ContainerHeight As Integer = 100
        Public Property Style As GroupStyle
    End Class

    Public Class UltraExplorerBarItem
        Public Property Key As String = ""
        Public Property Text As String = ""
    End Class

    Public Class UltraExplorerBarGroup
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Container As UltraExplorerBarContainerControl
        Public ReadOnly Property Settings As New GroupSettings
        Public ReadOnly Property Items As New ItemsCollection

        Public Class ItemsCollection
            Inherits Collection(Of UltraExplorerBarItem)

            Public Sub AddRange(ByVal items As UltraExplorerBarItem())
                For Each item As UltraExplorerBarItem In items
                    Add(item)
                Next
            End Sub
        End Class
    End Class

    Public Class UltraExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' ViewStyle and Style are stored but never read, so every visible group is stacked the
        ''' same way; the real bar in navigation-pane style shows only the selected group's contents
        ''' at a time.
        ''' </summary>
        Public Property ViewStyle As UltraExplorerBarViewStyle
        Public Property Style As UltraExplorerBarStyle
        Public Property UseOsThemes As DefaultableBoolean
        Public ReadOnly Property GroupSettings As New GroupSettings
        Public ReadOnly Property Groups As New GroupsCollection(Me)

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Class GroupsCollection
            Inherits Collection(Of UltraExplorerBarGroup)

            Private ReadOnly bar As UltraExplorerBar

            Friend Sub New(ByVal owner As UltraExplorerBar)
                bar = owner
            End Sub

            Public Sub AddRange(ByVal groups As UltraExplorerBarGroup())
                For Each group As UltraExplorerBarGroup In groups
                    Add(group)
                Next
                ' Groups are laid out only here. Groups added one at a time, or later changes to
                ' Visible or ContainerHeight, are not placed. The real bar lays out its groups
                ' again by itself.
                bar.LayoutGroups()
            End Sub
        End Class

        ''' <summary>Stacks a caption and the container (or item labels) of each visible group.</summary>
        Friend Sub LayoutGroups()
            Dim intTop As Integer = 0
            For Each group As UltraExplorerBarGroup In Groups
                If Not group.Visible Then
                    If group.Container IsNot Nothing Then group.Container.Visible = False
                    Continue For
                End If
                Dim lblCaption As New Label With {.Text = group.Text, .Font = New Font(Font, FontStyle.Bold), .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .Bounds = New Rectangle(0, intTop, Width, 20), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
                Controls.Add(lblCaption)
                intTop += 22
                If group.Container IsNot Nothing Then
                    group.Container.Bounds = New Rectangle(0, intTop, Width, group.Settings.ContainerHeight)
                    group.Container.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    intTop += group.Settings.ContainerHeight + 4
                End If
                For Each item As UltraExplorerBarItem In group.Items
                    Controls.Add(New Label With {.Text = item.Text, .Bounds = New Rectangle(8, intTop, Width - 8, 18)})
                    intTop += 20
                Next
            Next
        End Sub
    End Class
End Namespace
