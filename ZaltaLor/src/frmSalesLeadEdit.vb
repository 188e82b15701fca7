' A Windows Forms dialog with text boxes for contact details, link labels and an Infragistics
' toolbar manager docked around a fill panel. The constructor has InitializeComponent create and
' lay out the controls, and Dispose releases the component container. Several public fields let
' other code hand the form a list view, a filter, a grouping, a folder ID and a linked opportunity
' ID before or while it is shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesLeadEdit
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form must be constructed before InitializeComponent runs, because that call
		' adds controls to this form and sets its properties.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose, where Disposing is True; on
		' the finalizer path, where it is False, they are left alone.
		If Disposing Then
			' The container stays Nothing when InitializeComponent registers no components, so the
			' guard avoids a NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call comes last so that the form's own handle and child controls are released
		' after the component container.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets this class handle these controls' events with Handles clauses, and Friend
    ''' lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblEMail As System.Windows.Forms.Label
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Tab pages 10 to 13 each hold the same set of controls under a different prefix (Eco, Tech,
    ''' User, Coa): text boxes for contact name, phone, fax, e-mail and mobile, a label for each,
    ''' and two link labels.
    ''' </summary>
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblEcoView As System.Windows.Forms.LinkLabel
    Friend WithEvents txtEcoContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblConEconomic As System.Windows.Forms.LinkLabel
    Friend WithEvents txtEcoMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblEcoPhone As System.Windows.Forms.Label
    Friend WithEvents lblEcoEmail As System.Windows.Forms.Label
    Friend WithEvents lblEcoFax As System.Windows.Forms.Label
    Friend WithEvents lblEcoMobile As System.Windows.Forms.Label
    Friend WithEvents txtEcoEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtEcoFax As System.Windows.Forms.TextBox
    Friend WithEvents txtEcoPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblEcoContactName As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl11 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblTechView As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTechContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblConTechnical As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTechMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblTechPhone As System.Windows.Forms.Label
    Friend WithEvents lblTechEMail As System.Windows.Forms.Label
    Friend WithEvents lblTechFax As System.Windows.Forms.Label
    Friend WithEvents lblTechMobile As System.Windows.Forms.Label
    Friend WithEvents txtTechEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtTechFax As System.Windows.Forms.TextBox
    Friend WithEvents txtTechPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblTechContactName As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl12 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblUserView As System.Windows.Forms.LinkLabel
    Friend WithEvents txtUserContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblConUser As System.Windows.Forms.LinkLabel
    Friend WithEvents txtUserMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblUserPhone As System.Windows.Forms.Label
    Friend WithEvents lblUserEMail As System.Windows.Forms.Label
    Friend WithEvents lblUserFax As System.Windows.Forms.Label
    Friend WithEvents lblUserMobile As System.Windows.Forms.Label
    Friend WithEvents txtUserEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtUserFax As System.Windows.Forms.TextBox
    Friend WithEvents txtUserPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblUserContactName As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl13 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblCoaView As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCoaContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblConCoach As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCoaMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblCoaPhone As System.Windows.Forms.Label
    Friend WithEvents lblCoaEMail As System.Windows.Forms.Label
    Friend WithEvents lblCoaFax As System.Windows.Forms.Label
    Friend WithEvents lblCoaMobile As System.Windows.Forms.Label
    Friend WithEvents txtCoaEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtCoaFax As System.Windows.Forms.TextBox
    Friend WithEvents txtCoaPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCoaContactName As System.Windows.Forms.Label
    ''' <summary>
    ''' The toolbar manager draws its toolbars into the four dock areas below, and the fill panel
    ''' takes the remaining client area.
    ''' </summary>
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmSalesLeadEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmSalesLeadEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesLeadEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesLeadEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesLeadEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
#End Region

    ''' <summary>
    ''' Because it is Public, any code that holds the form can set or replace this list view
    ''' reference; until then it is Nothing.
    ''' </summary>
    Public objLeadListView As ListView

    ''' <summary>
    ''' Until a caller sets them, both strings are Nothing, not an empty string, so code that reads
    ''' them should allow for Nothing.
    ''' </summary>
    Public strLeadEditFilter As String
    Public strLeadEditGroupBy As String
    ''' <summary>
    ''' This defaults to 0 until it is assigned.
    ''' </summary>
    Public intLeadEditFolderID As Integer

    ''' <summary>
    ''' Like the folder ID, this reads 0 until a caller sets it.
    ''' </summary>
    Public intLeadOppID As Integer 'ID of Leads linked opportunity
End Class
