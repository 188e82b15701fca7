''' <summary>
''' Lets the user pick whether to add an activity or a to-do item from the calendar, then opens the
''' matching edit form and closes itself. On load, either option is disabled when its
''' frmMain.ItemPermission entry is 0, and the Go handler treats a checked but disabled option as a
''' plain close. Before showing an edit form, Go hands it the calendar's matching list view, the
''' filter string held in this form's public field, a calendar-update flag of 1 and a Tag of 0.
''' Toolbar clicks reuse the same Close and Go handlers by tool key.
''' </summary>
Public Class frmActivitiesCalendarAdd

    ''' <summary>
    ''' Read only when Go opens an edit form; nothing in this form assigns either filter.
    ''' </summary>
    Public strActCalendarFilter As String
    Public strToDoCalendarFilter As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        If Me.optActivity.Checked = True Then
            ' A disabled option can still be checked, so this stops a user without permission from
            ' reaching the edit form.
            If Me.optActivity.Enabled = False Then
                Me.Close()
                Exit Sub
            End If
            ' Layout follows frmMain's view settings and is applied before Show.
            If frmMain.intEditViewMDI = 1 Then
                frmActivitiesEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmActivitiesEdit.WindowState = FormWindowState.Maximized
            End If
            frmActivitiesEdit.objActivitiesListView = frmActivitiesCalendar.lvwActivities
            frmActivitiesEdit.strActivitiesEditFilter = strActCalendarFilter
            frmActivitiesEdit.intActUpdateCalendar = 1
            frmActivitiesEdit.Tag = 0
            frmActivitiesEdit.Show()
            frmActivitiesEdit.Focus()
            Me.Close()
            Exit Sub
        End If
        ' If neither option is checked, Go does nothing and this form stays open.
        If Me.optToDo.Checked = True Then
            If Me.optToDo.Enabled = False Then
                Me.Close()
                Exit Sub
            End If
            If frmMain.intEditViewMDI = 1 Then
                frmToDoEdit.MdiParent = frmMain
            End If
            If frmMain.intEditViewMAX = 1 Then
                frmToDoEdit.WindowState = FormWindowState.Maximized
            End If
            frmToDoEdit.objToDoListView = frmActivitiesCalendar.lvwToDo
            frmToDoEdit.strToDoEditFilter = strToDoCalendarFilter
            frmToDoEdit.intToDoUpdateCalendar = 1
            frmToDoEdit.Tag = 0
            frmToDoEdit.Show()
            frmToDoEdit.Focus()
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmActivitiesCalendarAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmActivitiesCalendarAdd_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' A 0 at index 7 disables the activity option; a 0 at index 4 disables the to-do option.
        If frmMain.ItemPermission(7) = 0 Then
            Me.optActivity.Enabled = False
        End If
        If frmMain.ItemPermission(4) = 0 Then
            Me.optToDo.Enabled = False
        End If
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Keys must match the tool keys exactly; any other key is ignored.
        Select Case e.Tool.Key
            Case "Close"
                Me.cmdClose_Click(sender, e)
            Case "Go"
                Me.cmdGo_Click(sender, e)
        End Select
    End Sub
End Class
