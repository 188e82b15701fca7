' Declares the controls and public state of an account editing form as the designer half of a
' partial class. Option Strict Off permits late binding and implicit narrowing conversions
' throughout this file. The constructor's only step is InitializeComponent. Dispose releases the
' component container first, then hands off to the base Form.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAccountsEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events. Assigning a
    ''' new object to one of these fields moves the bound handlers to that object.
    ''' </summary>
    Friend WithEvents cmdEditProduct As System.Windows.Forms.Button
    Friend WithEvents cmdAddProduct As System.Windows.Forms.Button
    Friend WithEvents lvwProducts As System.Windows.Forms.ListView
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAttachExtract As System.Windows.Forms.Button
    Friend WithEvents txtShipZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lblShipZipCode As System.Windows.Forms.Label
    Friend WithEvents txtZIPCode As System.Windows.Forms.TextBox
    Friend WithEvents lblZIPCode As System.Windows.Forms.Label
    Friend WithEvents grpAssign As System.Windows.Forms.GroupBox
    Friend WithEvents cboAssign As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents txtShipState As System.Windows.Forms.TextBox
    Friend WithEvents lblShipState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab control, its nine page controls, the toolbar manager and the four dock areas come
    ''' from the Infragistics UltraWin libraries rather than from Windows Forms.
    ''' </summary>
    Friend WithEvents tabDetail As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAccountsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAccountsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAccountsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

    ''' <summary>
    ''' Other code can read or assign these public fields directly. Until they are assigned, the
    ''' strings and the list view are Nothing and the integers are 0. objAccountsListView holds a
    ''' reference to an existing ListView, so changes made through it affect that control.
    ''' </summary>
    Public strAccountsEditFilter As String
    Public objAccountsListView As System.Windows.Forms.ListView
    Public strAccountEditGroupBy As String
    Public intAccContactID As Integer
    Public intAccCaseID As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing when no container-owned components were created. disposing is
        ' False on a finalizer call, and managed objects must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in every case, so the base Form still releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
