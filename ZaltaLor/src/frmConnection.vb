''' <summary>
''' Lets the user view and change the server IP and port, shared with frmMain through its
''' strServerIP and strServerPort fields. On load it calls LoadDatFile and then fills the text boxes
''' from those fields. Save passes both values to SaveDatFile, copies them back to frmMain and
''' closes the form.
''' </summary>
Public Class frmConnection

    Private Sub frmConnection_Load(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
    Handles MyBase.Load

        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark()
        Me.frmConnection_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark()

        ' The fields are read after this call, so the boxes show their values as they stand once
        ' LoadDatFile returns.
        LoadDatFile()

        Me.txtIP.Text = frmMain.strServerIP
        Me.txtPort.Text = frmMain.strServerPort

    End Sub

    Private Sub txtIP_Enter(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
    Handles txtIP.Enter

        ' Selecting all the text on entry lets typing replace the whole value at once.
        Me.txtIP.SelectionStart = 0
        Me.txtIP.SelectionLength = Me.txtIP.Text.Length

    End Sub

    Private Sub txtPort_Enter(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
    Handles txtPort.Enter

        Me.txtPort.SelectionStart = 0
        Me.txtPort.SelectionLength = Me.txtPort.Text.Length

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
    Handles cmdSave.Click

        SaveDatFile(Me.txtIP.Text, _
                    Me.txtPort.Text)

        frmMain.strServerIP = Me.txtIP.Text
        frmMain.strServerPort = Me.txtPort.Text

        Me.Close()

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
    Handles cmdClose.Click

        ' Closing here skips SaveDatFile and leaves frmMain's fields unchanged.
        Me.Close()

    End Sub
End Class
