' Stand-in for the Infragistics control suite (Infragistics.Win.UltraWinToolbars): the toolbars
' manager shows its application menu and ribbon tabs as a menu and tool strips in the top dock
' area of the form it docks in, and raises ToolClick with the tool clicked.
Imports System.Collections.ObjectModel

Namespace Win.UltraWinToolbars
    Public Enum DockedPosition
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum RibbonToolSize
        Normal
        Large
    End Enum

    Public Enum ToolbarStyle
        Office2007
    End Enum

    Public Enum RuntimeCustomizationOptions
        None
    End Enum

    Public Enum LabelMenuDisplayStyle
        Standard
        Header
        Caption
    End Enum

    Public Class SharedProps
        Public Property Caption As String = ""
        Public Property DescriptionOnMenu As String = ""
        Public ReadOnly Property AppearancesLarge As New AppearanceHolder
        Public ReadOnly Property AppearancesSmall As New AppearanceHolder
    End Class

    Public Class AppearanceHolder
        Public Property Appearance As Appearance
    End Class

    Public Class InstanceProps
        ''' <summary>
        ''' The strips this stub builds ignore both settings and lay the tools out in one flow,
        ''' where Infragistics sizes and groups them on the ribbon.
        ''' </summary>
        Public Property PreferredSizeOnRibbon As RibbonToolSize
        Public Property IsFirstInGroup As Boolean
    End Class

    ''' <summary>A tool: the manager's Tools hold one per key with its caption; groups and menus hold instances.</summary>
    Public MustInherit Class ToolBase
        Public Property Key As String
        Public ReadOnly Property SharedProps As New SharedProps
        Public ReadOnly Property InstanceProps As New InstanceProps

        Protected Sub New(ByVal strKey As String)
            Key = strKey
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase

        Public Sub New(ByVal strKey As String)
            MyBase.New(strKey)
        End Sub
    End Class

    Public Class LabelTool
        Inherits ToolBase

        Public Sub New(ByVal strKey As String)
            MyBase.New(strKey)
        End Sub
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase

        Public ReadOnly Property Tools As New ToolsCollection

        Public Sub New(ByVal strKey As String)
            MyBase.New(strKey)
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits Collection(Of ToolBase)

        Public Sub AddRange(ByVal tools As ToolBase())
            For Each tool As ToolBase In tools
                Add(tool)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal strKey As String) As ToolBase
            Get
                For Each tool As ToolBase In Me
                    If tool.Key = strKey Then Return tool
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class RibbonGroup
        Public Property Key As String
        Public Property Caption As String
        Public ReadOnly Property Tools As New ToolsCollection

        Public Sub New(ByVal strKey As String, ByVal strCaption As String)
            Key = strKey
            Caption = strCaption
        End Sub
    End Class

    Public Class RibbonTab
        Public Property Key As String
        Public Property Caption As String
        Public ReadOnly Property Groups As New GroupsCollection

        Public Sub New(ByVal strKey As String, ByVal strCaption As String)
            Key = strKey
            Caption = strCaption
        End Sub

        Public Class GroupsCollection
            Inherits Collection(Of RibbonGroup)

            Public Sub AddRange(ByVal groups As RibbonGroup())
                For Each group As RibbonGroup In groups
                    Add(group)
                Next
            End Sub
        End Class
    End Class

    Public Class ContextualTabGroup
        Public Property Key As String
        Public Property Caption As String
        Public Property CaptionAppearance As Appearance

        Public Sub New(ByVal strKey As String, ByVal strCaption As String)
            Key = strKey
            Caption = strCaption
        End Sub
    End Class

    Public Class ToolArea
        Public ReadOnly Property Tools As New ToolsCollection
        Public ReadOnly Property Settings As New ToolAreaSettings
    End Class

    Public Class ToolAreaSettings
        Public Property LabelDisplayStyle As LabelMenuDisplayStyle
        Public Property ShowIconArea As DefaultableBoolean
    End Class

    Public Class ApplicationMenu
        Public Property KeyTip As String
        Public ReadOnly Property ToolAreaLeft As New ToolArea
        Public ReadOnly Property ToolAreaRight As New ToolArea
    End Class

    Public Class Ribbon
        ''' <summary>
        ''' Visible is never read in this stub, so the menu and tab strips are built even when it is
        ''' False, where Infragistics would hide the ribbon.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property ApplicationMenu As New ApplicationMenu
        Public ReadOnly Property QuickAccessToolbar As New ToolArea
        Public ReadOnly Property Tabs As New TabsCollection
        ''' <summary>
        ''' Contextual tab groups are stored but never shown in this stub, unlike Infragistics,
        ''' which shows them on the ribbon.
        ''' </summary>
        Public ReadOnly Property ContextualTabGroups As New ContextualTabGroupsCollection

        Public Class TabsCollection
            Inherits Collection(Of RibbonTab)

            Public Sub AddRange(ByVal tabs As RibbonTab())
                For Each tab As RibbonTab In tabs
                    Add(tab)
                Next
            End Sub
        End Class

        Public Class ContextualTabGroupsCollection
            Inherits Collection(Of ContextualTabGroup)

            Public Sub AddRange(ByVal groups As ContextualTabGroup())
                For Each group As ContextualTabGroup In groups
                    Add(group)
                Next
            End Sub
        End Class
    End Class

    Public Class ToolEventArgs
        Inherits EventArgs

        Public ReadOnly Property Tool As ToolBase

        Public Sub New(ByVal objTool As ToolBase)
            Tool = objTool
        End Sub
    End Class

    Public Class ToolClickEventArgs
        Inherits ToolEventArgs

        Public Sub New(ByVal objTool As ToolBase)
            MyBase.New(objTool)
        End Sub
    End Class

    ''' <summary>
    ''' Holds the tools and the ribbon, and shows them when the form that contains it is
    ''' initialized: the application menu (and quick access tools) as a menu, each ribbon tab as a
    ''' tool strip whose groups are separated, in the top dock area.
    ''' </summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' These settings are only stored in this stub, and the strips built in EndInit look the
        ''' same whatever they hold; Infragistics applies them when it draws.
        ''' </summary>
        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        Public Property Style As ToolbarStyle
        Public Property ShowMenuShadows As DefaultableBoolean
        Public Property ShowFullMenusDelay As Integer
        Public Property RuntimeCustomizationOptions As RuntimeCustomizationOptions
        Public ReadOnly Property Ribbon As New Ribbon
        Public ReadOnly Property Tools As New ToolsCollection

        Public Event ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Unlike the Infragistics manager, which draws its ribbon itself and keeps it in step with
        ''' later changes, this stub builds WinForms strips once, here: tools, tabs or captions
        ''' changed after EndInit are not shown, and nothing is shown if DockWithinContainer is
        ''' unset.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If DockWithinContainer Is Nothing Then Return
            Dim ctlHost As Control = DockWithinContainer
            For Each ctl As Control In DockWithinContainer.Controls
                Dim area As UltraToolbarsDockArea = TryCast(ctl, UltraToolbarsDockArea)
                If area IsNot Nothing AndAlso area.ToolbarsManager Is Me AndAlso area.DockedPosition = DockedPosition.Top Then ctlHost = area
            Next
            Dim strips As New List(Of ToolStrip)
            Dim menu As New MenuStrip With {.Dock = DockStyle.Top}
            Dim itmFile As New ToolStripMenuItem("&File")
            AddItems(itmFile.DropDownItems, Ribbon.ApplicationMenu.ToolAreaLeft.Tools)
            AddItems(itmFile.DropDownItems, Ribbon.ApplicationMenu.ToolAreaRight.Tools)
            If itmFile.DropDownItems.Count > 0 Then menu.Items.Add(itmFile)
            AddItems(menu.Items, Ribbon.QuickAccessToolbar.Tools)
            If menu.Items.Count > 0 Then strips.Add(menu)
            For Each tab As RibbonTab In Ribbon.Tabs
                Dim strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .Name = tab.Key, .LayoutStyle = ToolStripLayoutStyle.Flow}
                strip.Items.Add(New ToolStripLabel(tab.Caption & ":") With {.Font = New Font(strip.Font, FontStyle.Bold)})
                For Each group As RibbonGroup In tab.Groups
                    strip.Items.Add(New ToolStripSeparator)
                    AddItems(strip.Items, group.Tools)
                Next
                strips.Add(strip)
            Next
            ' Docked controls are laid out last-added first, so the strips are added bottom up.
            strips.Reverse()
            For Each strip As ToolStrip In strips
                ctlHost.Controls.Add(strip)
            Next
            If TypeOf ctlHost Is UltraToolbarsDockArea Then
                ctlHost.Height = Math.Max(ctlHost.Height, strips.Sum(Function(s) s.Height))
            End If
        End Sub

        ''' <summary>The tool of the manager that has the instance's key, which holds its caption.</summary>
        Private Function RootTool(ByVal tool As ToolBase) As ToolBase
            ' Instances keep their own SharedProps in this stub, so the root tool is found by key
            ' when the strips are built, where Infragistics has instances share the root's
            ' properties.
            Dim objRoot As ToolBase = Tools(tool.Key)
            If objRoot Is Nothing Then Return tool
            Return objRoot
        End Function

        Private Sub AddItems(ByVal items As ToolStripItemCollection, ByVal tools As ToolsCollection)
            For Each tool As ToolBase In tools
                Dim objRoot As ToolBase = RootTool(tool)
                Dim strCaption As String = objRoot.SharedProps.Caption
                If strCaption = "" Then strCaption = tool.SharedProps.Caption
                If strCaption = "" Then strCaption = tool.Key
                Dim item As ToolStripItem
                If TypeOf objRoot Is LabelTool Then
                    item = New ToolStripLabel(strCaption)
                ElseIf TypeOf objRoot Is PopupMenuTool OrElse TypeOf tool Is PopupMenuTool Then
                    Dim itmMenu As New ToolStripMenuItem(strCaption)
                    Dim popup As PopupMenuTool = If(TryCast(objRoot, PopupMenuTool), CType(tool, PopupMenuTool))
                    AddItems(itmMenu.DropDownItems, popup.Tools)
                    item = itmMenu
                Else
                    item = New ToolStripMenuItem(strCaption)
                    AddHandler item.Click, Sub() RaiseEvent ToolClick(Me, New ToolClickEventArgs(objRoot))
                End If
                item.Name = tool.Key
                item.ToolTipText = objRoot.SharedProps.DescriptionOnMenu
                items.Add(item)
            Next
        End Sub
    End Class

    ''' <summary>The area along one side of the form in which the manager's toolbars dock.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel

        Private enuPosition As DockedPosition

        Public Property ToolbarsManager As UltraToolbarsManager
        Public Property InitialResizeAreaExtent As Integer

        Public Property DockedPosition As DockedPosition
            Get
                Return enuPosition
            End Get
            Set(ByVal value As DockedPosition)
                enuPosition = value
                Dock = CType([Enum].Parse(GetType(DockStyle), value.ToString()), DockStyle)
            End Set
        End Property
    End Class
End Namespace
