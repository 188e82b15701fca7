' Shows a sales funnel chart whose data depends on a filter combo box, and lets the user preview a
' printout or close the form. On load the filter is set to its first entry. A filter change maps
' the combo's text to a flag and passes it to LoadGraphData, which fetches the table, binds it to
' the chart and shows it.
Imports Infragistics.UltraChart.Graphing
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.Win.UltraWinToolbars

Public Class frmSalesFunnel
    ''' <summary>
    ''' This handler has no Handles clause; the toolbar's Close tool calls it.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmSalesFunnel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cboFilter.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' An intFilter of 1 asks for the current user's rows; any other value, such as 0, passes 0 to
    ''' ListSalesFunnel.
    ''' </summary>
    Private Sub LoadGraphData(ByVal intFilter As Integer)
        Dim dtSalesFunnel As DataTable

        Try

            If intFilter = 1 Then
                dtSalesFunnel = frmMain.AdminCustom.ListSalesFunnel(frmMain.intCurrentUserID)
            Else
                dtSalesFunnel = frmMain.AdminCustom.ListSalesFunnel(0)
            End If

            Me.chartSalesFunnel.DataSource = dtSalesFunnel
            Me.chartSalesFunnel.DataBind()
            Me.chartSalesFunnel.Visible = True

            ' This clears only the local reference; the chart still keeps the table as its
            ' DataSource.
            dtSalesFunnel = Nothing

        Catch ex As Exception
            ' Any load failure hides the chart until a later successful load shows it again.
            Me.chartSalesFunnel.Visible = False
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End Try

    End Sub

    Private Sub cboFilter_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedValueChanged

        ' The match is on the displayed text, so renaming a combo item changes which branch runs.
        Dim strText As String = cboFilter.Text

        Select Case strText
            Case "My Sales Items"
                Me.LoadGraphData(1)
            Case "All Sales Items"
                Me.LoadGraphData(0)
            ' Unrecognised text falls back to the current user's view, the same as "My Sales
            ' Items".
            Case Else
                Me.LoadGraphData(1)
        End Select

    End Sub
    Private Sub cmdPrint_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdPrint.LinkClicked
        With PrintPreview
            ' The preview renders the chart's own PrintDocument, so it shows the data currently
            ' bound.
            .Document = chartSalesFunnel.PrintDocument
            .ShowDialog()
        End With
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Only the "Close" key is handled; clicks on any other tool do nothing here.
        Select Case e.Tool.Key
            Case "Close"
                Me.cmdClose_Click(sender, e)
        End Select
    End Sub

End Class
