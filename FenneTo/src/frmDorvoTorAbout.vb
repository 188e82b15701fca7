''' <summary>
''' Shows and registers license keys. On load it builds a two-column list whose ID column has zero
''' width and fills it from the dblic table through the shared serverCN connection. It then shows
''' the validation result of the first listed key in lblLicenseStatus. Registering a typed key
''' validates it with SystemLicense and stores it only when validation returns an empty string, then
''' reloads the list and recomputes the status the same way. Clicking a row copies its key into the
''' text box, and both link labels open a web page.
''' </summary>
Public Class frmDorvoTorAbout

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Dim sReturn As String
        Dim oLic As SystemLicense

        ' An empty key is ignored, so neither the list nor the status changes.
        If Me.txtLicenseKey.Text = "" Then

            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        oLic = New SystemLicense
        sReturn = oLic.ValidateLicense(txtLicenseKey.Text)
        ' ValidateLicense returns an empty string for an accepted key and a message otherwise, so
        ' any non-empty result is shown and the key is not stored.
        If sReturn > "" Then
            Cursor.Current = Cursors.Default
            MsgBox(sReturn, MsgBoxStyle.Information)
        Else
            'save license and users
            SystemLicense.AddLicense(txtLicenseKey.Text)
        End If
        ' The list reloads whether or not the key was stored, so the status reflects the first
        ' stored key, not necessarily the one just typed.
        Call ListLicenses()
        txtLicenseKey.Text = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Item(0) throws when the list is empty, and the Catch turns that into the no-license
            ' message.
            lblLicenseStatus.Text = oLic.ValidateLicense((Me.lvwLicenses.Items.Item(0).SubItems(1).Text))
            oLic = Nothing
        Catch ex As Exception
            lblLicenseStatus.Text = "No License set for Server. Please add a license."
            Cursor.Current = Cursors.Default
            oLic = Nothing
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmDorvoTorAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor

        Me.lvwLicenses.View = View.Details
        Me.lvwLicenses.Columns.Add("ID", 0, HorizontalAlignment.Left)
        Me.lvwLicenses.Columns.Add("License Key", 380, HorizontalAlignment.Left)

        Call ListLicenses()
        Dim oLic As SystemLicense

        oLic = New SystemLicense
        Try
            lblLicenseStatus.Text = oLic.ValidateLicense((Me.lvwLicenses.Items.Item(0).SubItems(1).Text))
            oLic = Nothing
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            lblLicenseStatus.Text = "No License set for Server. Please add a license."
            oLic = Nothing
        End Try

        Cursor.Current = Cursors.Default


    End Sub
    Private Sub ListLicenses()
        Dim oItm As ListViewItem

        ' The list stays hidden while it is cleared and refilled, and is shown again after both
        ' success and failure.
        lvwLicenses.Visible = False
        Dim rs As New ADODB.Recordset
        Call CheckConnection()

        Try
            rs = serverCN.Execute("Select * from dblic")
            lvwLicenses.Items.Clear()
            Do While Not rs.EOF
                oItm = lvwLicenses.Items.Add(rs.Fields("id").Value)
                oItm.SubItems.Add(rs.Fields("licensekey").Value)
                rs.MoveNext()
            Loop
            rs.Close()
            rs = Nothing
            oItm = Nothing
        Catch ex As Exception
            lvwLicenses.Visible = True
            rs = Nothing
            oItm = Nothing
        End Try
        lvwLicenses.Visible = True


    End Sub

    Private Sub lvwLicenses_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwLicenses.MouseClick

        If Me.lvwLicenses.Items.Count = 0 Then Exit Sub

        ' SubItems(1) holds the license key, while the ID in SubItems(0) stays hidden by its
        ' zero-width column.
        Me.txtLicenseKey.Text = Me.lvwLicenses.SelectedItems.Item(0).SubItems(1).Text
    End Sub

    Private Sub lblPurchase_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPurchase.LinkClicked
        Try
            ' Any failure to launch the browser is swallowed silently.
            System.Diagnostics.Process.Start("http://www.crm-vendor.example/")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblEvaluation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEvaluation.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.crm-vendor.example/")
        Catch ex As Exception

        End Try
    End Sub
End Class
