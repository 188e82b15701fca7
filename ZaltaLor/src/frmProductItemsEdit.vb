Public Class frmProductItemsEdit

    ''' <summary>
    ''' The caller sets this before showing the form. Next and previous step through its rows, and
    ''' it is refreshed after every save.
    ''' </summary>
    Public objProductItemListView As ListView
    ''' <summary>
    ''' The product these items belong to. It preselects the product combo and is passed to the list
    ''' refresh and the item loader.
    ''' </summary>
    Public intItemsProductID As Integer

    Private Sub frmProductItemsEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' *************************************************************
        'This is a load sub.
        ' *************************************************************

        'Color the form
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmProductItemsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        ListProductsCombo(cboProduct)
        ListCurrency(cboCurrency)
        ' Both lists are filled first, since SelectedValue can only pick an entry that is already
        ' in the product list.
        cboProduct.SelectedValue = intItemsProductID.ToString
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' *************************************************************
        'If cmdClose is clicked, see if the user wants to save any changes
        'made to current form data
        ' *************************************************************

        'If cmdClose is clicked, see if the user wants to save any changes
        'made to current form data
        If MsgBox("Would you like to save any changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Changes") = MsgBoxResult.Yes Then
            ' cmdUpdate_Click closes the form itself only when the required fields pass. Otherwise
            ' the form stays open showing the status message.
            cmdUpdate_Click(sender, e)
        Else
            'Unload form
            Me.Close()
        End If
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' *************************************************************
        ' function used to load next item in listview
        ' *************************************************************

        Dim intListViewLoop As Integer

        'Check for error
        Try

            'If no record is selected, select the one after the current record
            If objProductItemListView.SelectedItems.Count = 0 Then
                For intListViewLoop = 0 To objProductItemListView.Items.Count - 1
                    ' When nothing is selected, Me.Tag (the id of the item being edited) is
                    ' matched against the row text to find the current row.
                    If objProductItemListView.Items(intListViewLoop).Text = Me.Tag Then
                        objProductItemListView.Items(intListViewLoop + 1).Selected = True
                        Exit For
                    End If
                Next intListViewLoop
            Else
                For intListViewLoop = 0 To objProductItemListView.Items.Count - 1
                    If objProductItemListView.Items(intListViewLoop).Selected = True Then
                        ' The neighbour is selected before the current row is deselected, so
                        ' SelectedItems.Item(0) below returns the new row.
                        objProductItemListView.Items(intListViewLoop + 1).Selected = True
                        objProductItemListView.Items(intListViewLoop).Selected = False
                        Exit For
                    End If
                Next intListViewLoop
            End If
            ' Whichever row is now selected is loaded into this form, so the parent list's
            ' selection decides the item shown.
            LoadProductItemForEdit(objProductItemListView.SelectedItems.Item(0).Text, intItemsProductID, objProductItemListView, "", "")
        Catch ex As Exception
            'Do nothing with the exception
        End Try
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' *************************************************************
        ' function used to load previous item in listview
        ' *************************************************************

        Dim intListViewLoop As Integer

        'Check for error
        Try

            'If no record is selected, select the one before the current record
            If objProductItemListView.SelectedItems.Count = 0 Then
                For intListViewLoop = 0 To objProductItemListView.Items.Count - 1
                    If objProductItemListView.Items(intListViewLoop).Text = Me.Tag Then
                        objProductItemListView.Items(intListViewLoop - 1).Selected = True
                        Exit For
                    End If
                Next intListViewLoop
            Else
                For intListViewLoop = 0 To objProductItemListView.Items.Count - 1
                    If objProductItemListView.Items(intListViewLoop).Selected = True Then
                        objProductItemListView.Items(intListViewLoop - 1).Selected = True
                        objProductItemListView.Items(intListViewLoop).Selected = False
                        Exit For
                    End If
                Next intListViewLoop
            End If
            LoadProductItemForEdit(objProductItemListView.SelectedItems.Item(0).Text, intItemsProductID, objProductItemListView, "", "")
        Catch ex As Exception
            'Do nothing with the exception
        End Try


    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' ********************************************************
        ' Cmdupdate is used to save data or update data
        ' ********************************************************

        ' Used to check for Required fields.
        Dim strRequiredFields As String = ""
        Dim intActive As Integer
        ' Holds the new id after an add or the result of an update. Zero means failure in both
        ' paths.
        Dim intNewID As Integer

        ' Make sure all the required fields are filled in.
        If cboProduct.SelectedValue = 0 Then
            strRequiredFields = "Product; "
        End If
        ' A description of exactly one space counts as empty. Longer runs of spaces still pass.
        If txtDescription.Text = "" Or txtDescription.Text = " " Then
            strRequiredFields &= "Item Description; "
        End If

        ' Display required fields that need to be filled out.
        If strRequiredFields > "" Then
            ' With both fields missing this reads "Required fields: Product; Item Description; ".
            strRequiredFields = "Required fields: " & strRequiredFields
            lblStatus.Text = strRequiredFields
            ' Returns without saving or closing so the user can fill in the fields.
            Exit Sub
        End If

        'Convert boolean to integer
        If chkActive.Checked = True Then
            ' The active flag is passed to add and update as 1 or 0.
            intActive = 1
        Else
            intActive = 0
        End If

        'Save a new record
        If Me.Tag = 0 Or Nothing Then
            'Check for duplicate records
            Dim strDuplicateRecordName As String = frmMain.Products.CheckProductsDuplicateData("", "", "", "", txtDescription.Text, txtItemPrice.Text, txtSalesPrice.Text)
            ' A non-empty result names the fields that matched an existing record, and the user
            ' may still choose to go on.
            If strDuplicateRecordName > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbNewLine & vbNewLine & strDuplicateRecordName & vbNewLine & vbNewLine & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    'Exit function
                    Exit Sub
                End If
            End If

            'Add a item
            intNewID = frmMain.Products.AddProductItem(cboProduct.SelectedValue, txtDescription.Text, txtItemPrice.Text, txtSalesPrice.Text, cboCurrency.Text, txtDiscountAllowed.Text, intActive, frmMain.intCurrentUserID)
            'Check for errors
            If intNewID = 0 Then
                ' After this message the form stays open so the user can try again.
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            Else
                'Set the tag so it doesn't add a new record when saved again
                Me.Tag = intNewID
            End If
        Else
            'Update a product
            intNewID = frmMain.Products.UpdateProductItem(Me.Tag, cboProduct.SelectedValue, txtDescription.Text, txtItemPrice.Text, txtSalesPrice.Text, cboCurrency.Text, txtDiscountAllowed.Text, intActive, frmMain.intCurrentUserID)
            'Check for errors
            If intNewID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If
        'Refresh the listview
        ProductItemsListRefresh(objProductItemListView, intItemsProductID, "", "")
        'Close the form
        Me.Close()

    End Sub

    ''' <summary>
    ''' Tools are matched by the Key values set in the designer.
    ''' </summary>
    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick

        Select Case e.Tool.Key
            Case "Close"
                'Close out the window
                cmdClose_Click(sender, e)

            Case "Save"
                'Update the current record
                cmdUpdate_Click(sender, e)

            ' This is the popup that holds "Check Description", so it has no action of its own.
            Case "Spelling"

            Case "Check Description"
                'Check the description with the spell check dialog
                frmMain.spellCheck.ShowSpellCheckDialog(txtDescription)


        End Select
    End Sub

End Class
