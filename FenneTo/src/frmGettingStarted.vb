''' <summary>
''' Turns the getting-started links into actions: two open child windows inside the frmFenneTo MDI
''' workspace, two pass database creation or upgrade to frmFenneTo, and one opens a web page in the
''' default browser.
''' </summary>
Public Class frmGettingStarted

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' MdiParent is set before Show so the connection window opens inside frmFenneTo rather
        ' than as a separate top-level window.
        With frmDatabaseConnection
            .MdiParent = frmFenneTo
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        frmFenneTo.UpgradeDatabase()

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        frmFenneTo.CreateDatabase()

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked

        With frmDorvoTorAbout
            .MdiParent = frmFenneTo
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        ' Any error while launching the browser is caught and ignored, so the click then does
        ' nothing.
        Try

            System.Diagnostics.Process.Start("http://www.vendor.example/")

        Catch ex As Exception

        End Try
    End Sub
End Class
