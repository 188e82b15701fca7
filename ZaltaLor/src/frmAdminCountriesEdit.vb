''' <summary>
''' Edits one country record while it stays linked to a countries list view and its filter, which
''' the form shares with its navigation and save handlers. Me.Tag holds the current country id, and
''' zero marks a country not yet saved. Next and Prev move the list selection one row and reload the
''' form through LoadCountryForEdit. Update checks the name, then adds or updates the country
''' through frmMain.AdminCustom, and finally refreshes the list with the same filter.
''' </summary>
Public Class frmAdminCountriesEdit
    ''' <summary>
    ''' Filter passed on to LoadCountryForEdit and CountriesListRefresh so that reloads keep the
    ''' list as it was filtered.
    ''' </summary>
    Public strCountriesEditFilter As String
    ''' <summary>
    ''' List the form navigates; it must be set before Next, Prev or Update is used.
    ''' </summary>
    Public objCountriesListView As ListView

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim I As Integer

        Try
            ' Get selected Item
            If objCountriesListView.SelectedItems.Count = 0 Then
                ' With nothing selected, finds the row whose text equals the current id in Me.Tag
                ' and selects the row after it.
                For I = 0 To objCountriesListView.Items.Count - 1
                    If objCountriesListView.Items.Item(I).Text = Me.Tag Then
                        objCountriesListView.Items.Item(I + 1).Selected = True
                        Exit For
                    End If
                Next I
            Else
                For I = 0 To objCountriesListView.Items.Count - 1
                    If objCountriesListView.Items.Item(I).Selected = True Then
                        objCountriesListView.Items.Item(I).Selected = False
                        ' At the last row Item(I + 1) throws, and the empty catch leaves the form
                        ' on its current record.
                        objCountriesListView.Items.Item(I + 1).Selected = True
                        Exit For
                    End If
                Next I
            End If
            ' Loads whichever row is now selected; if no row is selected, Item(0) throws and the
            ' load is skipped.
            LoadCountryForEdit(objCountriesListView.SelectedItems.Item(0).Text, objCountriesListView, strCountriesEditFilter)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim I As Integer

        Try
            ' Get selected Item
            If objCountriesListView.SelectedItems.Count = 0 Then
                For I = 0 To objCountriesListView.Items.Count - 1
                    If objCountriesListView.Items.Item(I).Text = Me.Tag Then
                        ' Mirrors Next; at the first row Item(I - 1) throws and nothing is loaded.
                        objCountriesListView.Items.Item(I - 1).Selected = True
                        Exit For
                    End If
                Next I
            Else
                For I = 0 To objCountriesListView.Items.Count - 1
                    If objCountriesListView.Items.Item(I).Selected = True Then
                        objCountriesListView.Items.Item(I).Selected = False
                        objCountriesListView.Items.Item(I - 1).Selected = True
                        Exit For
                    End If
                Next I
            End If
            LoadCountryForEdit(objCountriesListView.SelectedItems.Item(0).Text, objCountriesListView, strCountriesEditFilter)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim strValidationWarnings As String = ""
        Dim intActive As Integer
        Dim objResponse As Integer

        ' Required Field Validation
        ' *************************
        If txtName.Text = "" Or txtName.Text = " " Then strValidationWarnings = "Country Name" & vbNewLine

        ' Display any validation warnings and exit sub
        If strValidationWarnings > "" Then
            ' Only the country name is required; an empty value or a single space fails the check.
            strValidationWarnings = "The following fields are required: " & vbNewLine & vbNewLine & strValidationWarnings
            MsgBox(strValidationWarnings, vbInformation, "Required Fields")
            Exit Sub
        End If

        ' Set Active State
        If chkActive.Checked = True Then
            ' Active state is sent to the server as 1 or 0.
            intActive = 1
        Else
            intActive = 0
        End If

        If Me.Tag = 0 Or Nothing Then
            objResponse = frmMain.AdminCustom.AddCountry(Me.txtName.Text, intActive)

            ' A zero response means the add failed; otherwise it is the new country's id.
            If objResponse = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", vbCritical, "DorvoTor Error")
            Else
                ' Storing the new id makes later saves take the UpdateCountry branch instead of
                ' adding a duplicate.
                Me.Tag = objResponse
            End If
        Else
            objResponse = frmMain.AdminCustom.UpdateCountry(Me.Tag, Me.txtName.Text, intActive)

            If objResponse = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", vbCritical, "DorvoTor Error")
            End If
        End If

        ' Display updated list
        CountriesListRefresh(objCountriesListView, strCountriesEditFilter)
    End Sub

    Private Sub frmAdminCountriesEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Stylize form background
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' Both the form and its fill panel take the same Office 2007 tab gradient colour, so they
        ' match.
        frmAdminCountriesEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub

End Class
