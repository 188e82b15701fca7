''' <summary>
''' Creates a new report of the chosen type when the user presses OK, then refreshes the list on
''' frmReports and opens the new report for editing. Load presets the public checkbox, which decides
''' whether the first ID passed to AddReport is 0 or the current user's ID.
''' </summary>
Public Class frmReportsType
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim lngReportID As Integer
        Dim lngReportIDUsed As Integer
        Dim mstrError As String = ""

        ' A blank or single-space type counts as missing and blocks creation.
        If cboType.Text = "" Or cboType.Text = " " Then mstrError = "Report Type"

        If mstrError > "" Then
            mstrError = "The following fields are required: " & vbNewLine & vbNewLine & _
                mstrError
            MsgBox(mstrError, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If

        If chkPublic.Checked = True Then
            lngReportIDUsed = 0
        Else
            lngReportIDUsed = frmMain.intCurrentUserID
        End If

        lngReportID = frmMain.Reports.AddReport(lngReportIDUsed, "New Report", "", cboType.Text, "", "", 0, "", "", "", "", "Arial", "", 0, 0, frmMain.intCurrentUserID, 1)

        ' A returned ID of 0 means creation failed, so the dialog closes without refreshing or
        ' opening anything.
        If lngReportID = 0 Then
            MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Me.Close()
            Exit Sub
        End If

        ' The new ID is kept in Tag and passed to the edit load.
        Me.Tag = lngReportID
        ReportListRefresh(frmReports.lvwReports, "", " where deleted=0")
        LoadReportForEdit(Me.Tag, frmReports.lvwReports, "", " where deleted=0")

        Me.Close()

        Exit Sub
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmReportsType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmReportsType_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ' Only a value of 1 checks the box; any other value leaves it clear.
        If frmMain.intDEFREPPublic = 1 Then
            chkPublic.Checked = True
        Else
            chkPublic.Checked = False
        End If
    End Sub
End Class
