Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblConAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lblProNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lblProAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCaseNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCaseAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lblKBNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lblKBAll As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUserNone As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUserAll As System.Windows.Forms.LinkLabel
    Friend WithEvents chkLEADZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkLEADAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPPAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPPZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCShipAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCShipZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkCONAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkCONZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkLEADState As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPPState As System.Windows.Forms.CheckBox
    Friend WithEvents tabSearchOptions As Infragistics.Win.UltraWinTabControl.UltraTabControl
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
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkCONState As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCBussState As System.Windows.Forms.CheckBox
End Class
