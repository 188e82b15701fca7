' Stand-in for the Infragistics control suite (Infragistics.Win.UltraWinTabControl): a tab
' control whose tabs own their pages. It draws a strip of captions, shows the selected tab's page
' and raises SelectedTabChanged when the user or the code changes the selected tab.
Imports System.Collections.ObjectModel

Namespace Win.UltraWinTabControl
    Public Enum ViewStyle
        Office2003
        Office2007
        VisualStudio2005
    End Enum

    Public Enum UltraTabControlStyle
        Office2003
        Office2007Ribbon
        RoundedTabs
    End Enum

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Tab As UltraTab
        Public ReadOnly Property PreviousSelectedTab As UltraTab

        Public Sub New(ByVal objTab As UltraTab, ByVal objPrevious As UltraTab)
            Tab = objTab
            PreviousSelectedTab = objPrevious
        End Sub
    End Class

    Public Class UltraTab
        Private objPage As UltraTabPageControl
        Private bVisible As Boolean = True

        Friend Owner As UltraTabControlBase
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Tag As Object

        Public Property TabPage As UltraTabPageControl
            Get
                Return objPage
            End Get
            Set(ByVal value As UltraTabPageControl)
                objPage = value
                If value IsNot Nothing Then value.Tab = Me
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return Owner.Tabs.IndexOf(Me)
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(ByVal value As Boolean)
                If value Then Owner.SelectedTab = Me
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal value As Boolean)
                bVisible = value
                If Owner IsNot Nothing Then
                    If Not value AndAlso Selected Then Owner.SelectFirstVisible()
                    Owner.LayoutPages()
                End If
            End Set
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits Collection(Of UltraTab)

        Private ReadOnly objOwner As UltraTabControlBase

        Friend Sub New(ByVal owner As UltraTabControlBase)
            objOwner = owner
        End Sub

        Public Sub AddRange(ByVal tabs As UltraTab())
            For Each tab As UltraTab In tabs
                Add(tab)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTab)
            item.Owner = objOwner
            MyBase.InsertItem(index, item)
            objOwner.SelectFirstVisible()
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal strKey As String) As UltraTab
            Get
                For Each tab As UltraTab In Me
                    If tab.Key = strKey Then Return tab
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class UltraTabPageControl
        Inherits Panel

        Public Property Tab As UltraTab
    End Class

    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTabControlBase
        Inherits Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Const HeaderHeight As Integer = 22
        Private objSelected As UltraTab
        Private objShared As UltraTabSharedControlsPage

        Public ReadOnly Property Tabs As UltraTabsCollection
        Public Property ViewStyle As ViewStyle
        ''' <summary>
        ''' ViewStyle and Style are stored but never read. The caption strip is always drawn as
        ''' plain boxes, whereas the real control changes the look of its tabs to match them.
        ''' </summary>
        Public Property Style As UltraTabControlStyle

        Public Event SelectedTabChanged(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return objShared
            End Get
            Set(ByVal value As UltraTabSharedControlsPage)
                objShared = value
                LayoutPages()
            End Set
        End Property

        Public Property SelectedTab As UltraTab
            Get
                Return objSelected
            End Get
            Set(ByVal value As UltraTab)
                If value Is objSelected Then Return
                Dim objPrevious As UltraTab = objSelected
                objSelected = value
                LayoutPages()
                RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(value, objPrevious))
            End Set
        End Property

        ''' <summary>Selects the first visible tab without raising the event, when none is shown.</summary>
        Friend Sub SelectFirstVisible()
            If objSelected IsNot Nothing AndAlso objSelected.Visible Then Return
            objSelected = Tabs.FirstOrDefault(Function(t) t.Visible)
            LayoutPages()
        End Sub

        Friend Sub LayoutPages()
            Dim rectPage As New Rectangle(0, HeaderHeight, Width, Math.Max(0, Height - HeaderHeight))
            For Each tab As UltraTab In Tabs
                If tab.TabPage IsNot Nothing Then
                    tab.TabPage.Bounds = rectPage
                    tab.TabPage.Visible = tab Is objSelected
                End If
            Next
            If objShared IsNot Nothing Then
                objShared.Bounds = rectPage
                ' The shared page is always hidden here, so its controls never appear. In the real
                ' control, the controls on the shared page are shown on every tab.
                objShared.Visible = False
            End If
            Invalidate()
        End Sub

        Private Function HeaderBounds() As Dictionary(Of UltraTab, Rectangle)
            Dim bounds As New Dictionary(Of UltraTab, Rectangle)
            Dim intLeft As Integer = 2
            For Each tab As UltraTab In Tabs.Where(Function(t) t.Visible)
                Dim intWidth As Integer = TextRenderer.MeasureText(tab.Text, Font).Width + 16
                bounds(tab) = New Rectangle(intLeft, 2, intWidth, HeaderHeight - 2)
                intLeft += intWidth
            Next
            Return bounds
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutPages()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each pair As KeyValuePair(Of UltraTab, Rectangle) In HeaderBounds()
                Dim rect As Rectangle = pair.Value
                If pair.Key Is objSelected Then
                    e.Graphics.FillRectangle(SystemBrushes.Window, rect)
                Else
                    e.Graphics.FillRectangle(SystemBrushes.Control, rect)
                End If
                e.Graphics.DrawRectangle(SystemPens.ControlDark, rect)
                TextRenderer.DrawText(e.Graphics, pair.Key.Text, Font, rect, ForeColor)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Each pair As KeyValuePair(Of UltraTab, Rectangle) In HeaderBounds()
                If pair.Value.Contains(e.Location) Then SelectedTab = pair.Key
            Next
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits UltraTabControlBase
    End Class
End Namespace
