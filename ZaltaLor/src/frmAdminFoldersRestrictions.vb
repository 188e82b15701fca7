' Lets an administrator add or edit one restriction on a folder, where the caller sets the folder
' table name, the folder ID, an optional list view and the form's Tag before showing it. On load,
' LoadRestrictions fills cboRestriction with the fields for that table. Choosing a field clears
' cboValue's data source and LoadRestrictionsValues refills cboValue. On update, the field is
' mapped to a qualified column name and a value, then sent to frmMain.AdminCustom with a fixed "="
' operator and "AND" joiner. Afterwards the caller's list view is refreshed, if one was given, and
' the form closes.
Imports Infragistics.Win

Public Class frmAdminFoldersRestrictions

    ''' <summary>
    ''' List view handed to AdminFolderQueryRefresh after a save; when it is Nothing the form closes
    ''' without a refresh.
    ''' </summary>
    Public objRestListView As ListView
    Public objRestUserCombo As ComboBox
    ''' <summary>
    ''' Must be exactly "leads_folders", "oppertunities_folders" or "supportcase_folders"; any other
    ''' text leaves both combos empty, and cmdUpdate_Click then exits without saving.
    ''' </summary>
    Public strFolderItemDBTable As String
    ''' <summary>
    ''' A value of zero makes cmdUpdate_Click exit, because an Integer compared to Nothing is
    ''' compared to 0.
    ''' </summary>
    Public intEditFolderItemID As Integer


    Private Sub frmAdminFoldersRestrictions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form and its fill panel take the same Infragistics Office 2007 tab colour.
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminFoldersRestrictions_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark

        Call LoadRestrictions()

    End Sub

    ''' <summary>
    ''' Items are appended and never cleared, so a second call would list every field twice. The
    ''' leading " " entry lets the field be blanked. These strings must match those in
    ''' LoadRestrictionsValues and cmdUpdate_Click character for character.
    ''' </summary>
    Private Sub LoadRestrictions()

        If strFolderItemDBTable = "leads_folders" Then
            cboRestriction.Items.Add(" ")
            cboRestriction.Items.Add("Assigned To")
            cboRestriction.Items.Add("Country")
            cboRestriction.Items.Add("Date Created")
            cboRestriction.Items.Add("Created By")
        End If

        If strFolderItemDBTable = "oppertunities_folders" Then
            cboRestriction.Items.Add(" ")
            cboRestriction.Items.Add("Assigned To")
            cboRestriction.Items.Add("Qualified By")
            cboRestriction.Items.Add("Status")
            cboRestriction.Items.Add("Deal Ranking")
            cboRestriction.Items.Add("Deal Value")
            cboRestriction.Items.Add("Country")
            cboRestriction.Items.Add("Won")
            cboRestriction.Items.Add("Lost")
            cboRestriction.Items.Add("Suspended")
        End If


        If strFolderItemDBTable = "supportcase_folders" Then
            cboRestriction.Items.Add(" ")
            cboRestriction.Items.Add("Status")
            cboRestriction.Items.Add("New")
            cboRestriction.Items.Add("Created By")
            cboRestriction.Items.Add("Found By")
            cboRestriction.Items.Add("Assigned To")
            cboRestriction.Items.Add("Product")
        End If

    End Sub

    ''' <summary>
    ''' Refills cboValue for the chosen field. Date Created, Deal Ranking and Deal Value clear the
    ''' list, so the user types the value. The flag fields get fixed Yes/No or New/Current lists,
    ''' and the rest are filled by the List helpers.
    ''' </summary>
    Private Sub LoadRestrictionsValues()

        If strFolderItemDBTable = "leads_folders" Then
            If cboRestriction.Text = " " Then cboValue.Items.Clear()
            If cboRestriction.Text = "Assigned To" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Country" Then Call ListCountries(cboValue)
            If cboRestriction.Text = "Date Created" Then cboValue.Items.Clear()
            If cboRestriction.Text = "Created By" Then Call ListUsernames(cboValue)
        End If

        If strFolderItemDBTable = "oppertunities_folders" Then
            If cboRestriction.Text = " " Then cboValue.Items.Clear()
            If cboRestriction.Text = "Assigned To" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Qualified By" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Status" Then Call ListOppStatus(cboValue)
            If cboRestriction.Text = "Deal Ranking" Then cboValue.Items.Clear()
            If cboRestriction.Text = "Deal Value" Then cboValue.Items.Clear()
            If cboRestriction.Text = "Country" Then Call ListCountries(cboValue)
            If cboRestriction.Text = "Won" Then
                cboValue.Items.Clear()
                cboValue.Items.Add("Yes")
                cboValue.Items.Add("No")
            End If
            If cboRestriction.Text = "Lost" Then
                cboValue.Items.Clear()
                cboValue.Items.Add("Yes")
                cboValue.Items.Add("No")
            End If
            If cboRestriction.Text = "Suspended" Then
                cboValue.Items.Clear()
                cboValue.Items.Add("Yes")
                cboValue.Items.Add("No")
            End If
        End If


        If strFolderItemDBTable = "supportcase_folders" Then
            If cboRestriction.Text = " " Then cboValue.Items.Clear()
            If cboRestriction.Text = "Status" Then Call ListSupportCaseStatus(cboValue)
            If cboRestriction.Text = "New" Then
                cboValue.Items.Clear()
                cboValue.Items.Add("New")
                cboValue.Items.Add("Current")
            End If
            If cboRestriction.Text = "Created By" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Found By" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Assigned To" Then Call ListUsernames(cboValue)
            If cboRestriction.Text = "Product" Then Call ListProductsCombo(cboValue)
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' A ComboBox bound to a data source rejects changes to its Items, so the binding is dropped
    ''' before LoadRestrictionsValues calls Items.Clear or Items.Add.
    ''' </summary>
    Private Sub cboRestriction_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRestriction.SelectedValueChanged

        cboValue.DataSource = Nothing
        Call LoadRestrictionsValues()

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click


        Dim Result As Integer
        Dim missingFields As String = ""

        ' Only the field is checked, so an empty value is still saved.
        If cboRestriction.Text = "" Then
            missingFields = "Restricted Field" & vbNewLine
        End If

        ' A string comparison in which any non-empty text sorts after "", so this fires whenever a
        ' field was reported missing.
        If missingFields > "" Then
            missingFields = "The following fields are required: " & vbNewLine & vbNewLine & missingFields
            MsgBox(missingFields, MsgBoxStyle.Information, "Required Fields")
            Exit Sub
        End If

        Dim strColumnName As String
        Dim strColumnValue As String

        If strFolderItemDBTable = "leads_folders" Then
            Select Case cboRestriction.Text

                Case "Assigned To"
                    strColumnName = "leads.assignedto"
                    ' User, status and product fields use SelectedValue, the bound value rather
                    ' than the shown text; country, date and deal fields use Text.
                    strColumnValue = cboValue.SelectedValue

                Case "Country"
                    strColumnName = "leads.country"
                    strColumnValue = cboValue.Text

                Case "Date Created"
                    strColumnName = "leads.datecreated"
                    strColumnValue = cboValue.Text

                Case "Created By"
                    strColumnName = "leads.createdby"
                    strColumnValue = cboValue.SelectedValue

            End Select
        End If

        If strFolderItemDBTable = "oppertunities_folders" Then
            Select Case cboRestriction.Text

                Case "Assigned To"
                    strColumnName = "oppertunities.assignedto"
                    strColumnValue = cboValue.SelectedValue

                Case "Qualified By"
                    strColumnName = "oppertunities.qualifiedby"
                    strColumnValue = cboValue.SelectedValue

                Case "Status"
                    strColumnName = "oppertunities.statusid"
                    strColumnValue = cboValue.SelectedValue

                Case "Deal Ranking"
                    strColumnName = "oppertunities.dealranking"
                    strColumnValue = cboValue.Text

                Case "Deal Value"
                    strColumnName = "oppertunities.dealvalue"
                    strColumnValue = cboValue.Text

                Case "Country"
                    strColumnName = "oppertunities.country"
                    strColumnValue = cboValue.Text

                Case "Won"
                    strColumnName = "oppertunities.stwon"
                    ' The Integer 1 or 0 is converted to the string "1" or "0". Text other than
                    ' Yes or No leaves the value Nothing.
                    If cboValue.Text = "Yes" Then strColumnValue = 1
                    If cboValue.Text = "No" Then strColumnValue = 0

                Case "Lost"
                    strColumnName = "oppertunities.stlost"
                    If cboValue.Text = "Yes" Then strColumnValue = 1
                    If cboValue.Text = "No" Then strColumnValue = 0

                Case "Suspended"
                    strColumnName = "oppertunities.stsusp"
                    If cboValue.Text = "Yes" Then strColumnValue = 1
                    If cboValue.Text = "No" Then strColumnValue = 0

            End Select
        End If

        If strFolderItemDBTable = "supportcase_folders" Then
            Select Case cboRestriction.Text

                Case "Status"
                    strColumnName = "supportcases.statusid"
                    strColumnValue = cboValue.SelectedValue

                ' Unlike the Yes/No cases, anything other than "New", including "Current" or an
                ' empty text, gives 0.
                Case "New"
                    strColumnName = "supportcases.new"
                    If cboValue.Text = "New" Then
                        strColumnValue = 1
                    Else
                        strColumnValue = 0
                    End If

                Case "Created By"
                    strColumnName = "supportcases.createdby"
                    strColumnValue = cboValue.SelectedValue

                Case "Found By"
                    strColumnName = "supportcases.foundby"
                    strColumnValue = cboValue.SelectedValue

                Case "Assigned To"
                    strColumnName = "supportcases.assignedto"
                    strColumnValue = cboValue.SelectedValue

                Case "Product"
                    strColumnName = "supportcases.productid"
                    strColumnValue = cboValue.SelectedValue

            End Select
        End If


        ' The blank " " field matches no Case, so strColumnName stays Nothing, which VB treats as
        ' equal to "", and nothing is saved.
        If strColumnName = "" Then Exit Sub
        If strFolderItemDBTable = "" Then Exit Sub
        If intEditFolderItemID = Nothing Then Exit Sub

        ' Tag holds the restriction's ID, with 0 meaning a new restriction. After a successful add
        ' it keeps the returned ID, so a later save updates that row instead of adding another.
        If Me.Tag = 0 Or Nothing Then
            Result = frmMain.AdminCustom.AddAdminFoldersRest(strFolderItemDBTable,
                                                     intEditFolderItemID,
                                                     strColumnName,
                                                     "=",
                                                     strColumnValue,
                                                     "AND")

            ' A result of 0 counts as failure. The form still goes on to refresh the list and
            ' close.
            If Result = Nothing Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            Else
                Me.Tag = Result
            End If

        Else
            ' Passes Tag as the restriction to change, along with the folder ID, column and value.
            Result = frmMain.AdminCustom.UpdateAdminFolderRest(strFolderItemDBTable,
                                                               Me.Tag,
                                                               intEditFolderItemID,
                                                               strColumnName,
                                                               "=",
                                                               strColumnValue,
                                                               "AND")

            ' As with the add, a zero result only shows a message, and the refresh and close below
            ' still run.
            If Result = Nothing Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
            End If
        End If

        ' With no list view to refresh, the form closes here.
        If objRestListView Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        ' Passes the folder ID, table name and the caller's list view to AdminFolderQueryRefresh,
        ' so the caller's list picks up the saved restriction.
        Call AdminFolderQueryRefresh(intEditFolderItemID, strFolderItemDBTable, objRestListView)

        Me.Close()


    End Sub
End Class
