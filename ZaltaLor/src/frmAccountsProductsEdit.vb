''' <summary>
''' Creates or edits one account product record and saves it through frmMain.Accounts. Load fills
''' the product and currency combos. Choosing a product lists its items, and choosing an item fills
''' in a default price and currency. Me.Tag holds the record being edited: a Tag of 0 takes the add
''' path, and any other value takes the update path. Prev and Next move the selection in the shared
''' list view and reload the form from the newly selected row, and a successful save refreshes that
''' list before closing.
''' </summary>
Public Class frmAccountsProductsEdit

  ''' <summary>
  ''' Prev and Next also walk this list, matching each item's Text against Me.Tag when no row is
  ''' selected.
  ''' </summary>
  Public objAccProductListView As ListView 'Products list (used to refresh after updates)

  ''' <summary>
  ''' Passed unchanged to every add, update, load and refresh call in this form.
  ''' </summary>
  Public intAccountProdID As Integer

  'Loading Variables
  Private intLoadProducts As Integer   'Identifies if products are being loaded in the combo box

  Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    ' Yes runs the save handler, which closes the form only when the save succeeds, so a failed
    ' save leaves the form open.
    If MsgBox("Would you like to save any changes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save Changes") = MsgBoxResult.Yes Then
      cmdUpdate_Click(sender, e)
    Else
      Me.Close()
    End If
  End Sub

  Private Sub frmAccountsProductsEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
    frmAccountsProductsEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

    intLoadProducts = 1
    ListProductsCombo(cboProduct)
    intLoadProducts = 0

    ListCurrency(cboCurrency)
  End Sub
  Private Sub cboProduct_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedValueChanged
    If intLoadProducts = 0 Then
      ListProductItemsCombo(cboProduct.SelectedValue, cboProductItem)
    End If
  End Sub

  Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
    Try
      ' With no row selected, the row whose Text equals Me.Tag is the start point. On the first
      ' row, index -1 raises an exception, which the empty Catch absorbs, so no record is
      ' reloaded.
      If objAccProductListView.SelectedItems.Count = 0 Then
        For intLoop As Integer = 0 To objAccProductListView.Items.Count - 1
          If objAccProductListView.Items.Item(intLoop).Text = Me.Tag Then
            objAccProductListView.Items.Item(intLoop - 1).Selected = True
            Exit For
          End If
        Next
      Else
        For intLoop As Integer = 0 To objAccProductListView.Items.Count - 1
          If objAccProductListView.Items.Item(intLoop).Selected = True Then
            objAccProductListView.Items.Item(intLoop).Selected = False
            objAccProductListView.Items.Item(intLoop - 1).Selected = True
            Exit For
          End If
        Next
      End If
      ' Reloads this form from the selected row's Text, which becomes the record key.
      LoadAccountProductForEdit(objAccProductListView.SelectedItems(0).Text, Me.intAccountProdID, objAccProductListView, "")
    Catch ex As Exception

    End Try
  End Sub

  Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
    Try
      ' Mirrors Prev with index +1. On the last row, index Count throws, and the empty Catch
      ' absorbs it.
      If objAccProductListView.SelectedItems.Count = 0 Then
        For intLoop As Integer = 0 To objAccProductListView.Items.Count - 1
          If objAccProductListView.Items.Item(intLoop).Text = Me.Tag Then
            objAccProductListView.Items.Item(intLoop + 1).Selected = True
            Exit For
          End If
        Next
      Else
        For intLoop As Integer = 0 To objAccProductListView.Items.Count - 1
          If objAccProductListView.Items.Item(intLoop).Selected = True Then
            objAccProductListView.Items.Item(intLoop).Selected = False
            objAccProductListView.Items.Item(intLoop + 1).Selected = True
            Exit For
          End If
        Next
      End If
      LoadAccountProductForEdit(objAccProductListView.SelectedItems(0).Text, Me.intAccountProdID, objAccProductListView, "")
    Catch ex As Exception

    End Try
  End Sub
  Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
    Dim strDateExpire As String
    Dim strDatePurch As String

    ' Builds each date as day/month/year without zero padding, so day 5 and month 3 give "5/3/"
    ' followed by the year.
    strDatePurch = dtpDatePurchased.Value.Day & "/" & dtpDatePurchased.Value.Month & "/" & dtpDatePurchased.Value.Year
    strDateExpire = dtpDateExpire.Value.Day & "/" & dtpDateExpire.Value.Month & "/" & dtpDateExpire.Value.Year

    ' On the add path, the id returned by AddAccountProduct is stored in Tag, and 0 is treated as
    ' failure.
    If Me.Tag = 0 Or Nothing Then
      Dim intNewID As Integer
      intNewID = frmMain.Accounts.AddAccountProduct(intAccountProdID, cboProduct.SelectedValue, strDatePurch, strDateExpire, txtSerial.Text, txtQuoteNumber.Text, txtSalesPrice.Text, txtNotes.Text, cboCurrency.Text, cboProductItem.SelectedValue, 0)
      If intNewID = 0 Then
        MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        Exit Sub
      Else
        Me.Tag = intNewID
      End If
    Else
      Dim intUpdateStatus As Integer
      intUpdateStatus = frmMain.Accounts.UpdateAccountProduct(Me.Tag, intAccountProdID, cboProduct.SelectedValue, strDatePurch, strDateExpire, txtSerial.Text, txtQuoteNumber.Text, txtSalesPrice.Text, txtNotes.Text, cboCurrency.Text, cboProductItem.SelectedValue, 0)
      ' A status of 0 is treated as failure, and Exit Sub skips the list refresh and the close.
      If intUpdateStatus = 0 Then
        MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
        Exit Sub
      End If
    End If


    ' The list is refreshed and the form closed once the save has succeeded.
    AccountProductsListRefresh(objAccProductListView, "", intAccountProdID)
    Me.Close()
  End Sub

  Private Sub cboProductItem_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProductItem.SelectedValueChanged
    ' Skips the row type name that the combo shows while it is binding, blank text and a value of
    ' 0, so defaults are fetched only for a real item.
    If cboProductItem.Text = "System.Data.DataRowView" Then Exit Sub
    If cboProductItem.Text = "" Or cboProductItem.Text = " " Then Exit Sub
    If cboProductItem.SelectedValue = 0 Then Exit Sub

    ListProductItemsDefaultValues(cboProductItem.SelectedValue, txtSalesPrice, cboCurrency)
  End Sub

  Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
    ' "Close" and "Save" reuse the button handlers, "Spelling" does nothing, and "Check Notes"
    ' spell-checks the notes box.
    Select Case e.Tool.Key
      Case "Close"
        cmdClose_Click(sender, e)
      Case "Save"
        cmdUpdate_Click(sender, e)
      Case "Spelling"
      Case "Check Notes"
        frmMain.spellCheck.ShowSpellCheckDialog(txtNotes)
    End Select
  End Sub
End Class
