' Lets a user add or edit one item of an action plan and then refreshes the caller's item list.
' The caller sets the plan ID, the optional ListView and the form's Tag before showing it; a Tag
' of 0 or Nothing means a new item, any other value is the ID of the item to update. Load fills
' the drop-downs, and the update button checks the fields, builds time and due strings, saves
' through frmMain.Activities, refreshes the list and closes.
Imports Infragistics.Win.UltraWinToolbars

Public Class frmAdminActionPlansItemsEdit

    ''' <summary>
    ''' The caller's list of plan items; when left Nothing, saving skips the refresh.
    ''' </summary>
    Public objActionPlanItems As System.Windows.Forms.ListView
    ''' <summary>
    ''' The plan the item belongs to, passed to both the add and the update calls and to the list
    ''' refresh.
    ''' </summary>
    Public intActionPlanID As Integer


    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim KeyString As String = e.Tool.Key
        Select Case KeyString
            Case "Close"
                Me.Close()
        End Select
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminActionPlansItemsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmAdminActionPlansItemsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        modUsers.ListUsernames(Me.cboAssignedTo)
        modActivities.ListActivityTypes(Me.cboType)
        modAdminCustom.LoadTimeDropDown(Me.cboHourFrom, Me.cboMinFrom, Me.cboAMPMFrom)

        'Set default activity selection
        Me.cboType.SelectedValue = frmMain.intDEFACTTypeID.ToString
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResponse As Integer
        Dim strRequired As String = ""
        ' A field counts as empty when its text is blank or a single space; each gap adds a label
        ' to one combined message.
        If Me.cboType.Text = "" Or Me.cboType.Text = " " Then
            strRequired = "Type; "
        End If
        If Me.cboHourFrom.Text = "" Or Me.cboHourFrom.Text = " " Then
            strRequired = strRequired + "Time Due: Hour; "
        End If
        If Me.cboMinFrom.Text = "" Or Me.cboMinFrom.Text = " " Then
            strRequired = strRequired + "Time Due: Minutes; "
        End If
        If Me.cboAMPMFrom.Text = "" Or Me.cboAMPMFrom.Text = " " Then
            strRequired = strRequired + "Time Due: AM / PM; "
        End If
        If Me.cboDateCount.Text = "" Or Me.cboDateCount.Text = " " Then
            strRequired = strRequired + "Start Date Count; "
        End If
        If Me.cboDateType.Text = "" Or Me.cboDateType.Text = " " Then
            strRequired = strRequired + "Start Date Type; "
        End If
        ' A blank count fails this check too, so it is reported both as missing and as
        ' non-numeric.
        If Not IsNumeric(Me.cboDateCount.Text) Then
            strRequired = strRequired + "Date Count Must Be Numeric; "
        End If
        ' Any message text blocks saving and is shown in the status label instead of a dialog.
        If strRequired > "" Then
            strRequired = "Required fields: " & strRequired
            lblStatusMain.Text = strRequired
            Exit Sub
        End If

        Dim time As String
        Dim dateDue As String

        Try
            ' For example, hour 9, minutes 30 and PM give "9:30:00 PM", and a count of 3 with date
            ' type X gives "3:X".
            time = Me.cboHourFrom.Text & ":" & Me.cboMinFrom.Text & ":00 " & Me.cboAMPMFrom.Text
            dateDue = Me.cboDateCount.Text & ":" & Me.cboDateType.Text
        Catch ex As Exception
            'do nothing
        End Try

        If Me.Tag = 0 Or Me.Tag = Nothing Then 'add item
            intResponse = frmMain.Activities.AddActionPlanItem(Me.intActionPlanID, Me.cboType.SelectedValue, Me.txtReference.Text, "Action Plan Activity.", Me.cboAssignedTo.SelectedValue, time, dateDue)
            ' A response of 0 means the save failed; any other value is the new item's ID.
            If intResponse = 0 Then
                'error
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                'save the new activity id
                Me.Tag = intResponse
            End If
        Else 'update item
            intResponse = frmMain.Activities.UpdateActionPlanItem(Me.Tag, Me.intActionPlanID, Me.cboType.SelectedValue, Me.txtReference.Text, "Action Plan Activity.", Me.cboAssignedTo.SelectedValue, time, dateDue)
            If intResponse = 0 Then
                'error
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If


        ' The list is refreshed and the form closed whether or not the save succeeded.
        If objActionPlanItems Is Nothing Then
            'do nothing
        Else
            'refresh the list
            Call ActionPlanItemsListRefresh(objActionPlanItems, Me.intActionPlanID)
        End If

        'Close form
        Me.Close()
    End Sub

End Class
