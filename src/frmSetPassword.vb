''' <summary>
''' Collects a password typed twice and, when confirmed, writes it to the shared
''' strDataStorePassword. Each box's TextChanged handler repeats the same comparison, so the status
''' label and the enabled state of btnSet always follow the latest pair of entries. Cancel closes
''' the form without changing the stored value.
''' </summary>
Public Class frmSetPassword
    Private Sub btnSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSet.Click
        ' Only txtPassword is read here, because the TextChanged handlers disable this button
        ' whenever it differs from txtPassword2.
        strDataStorePassword = txtPassword.Text
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' Two empty boxes count as a match, so clearing both re-enables btnSet.
        If txtPassword.Text = txtPassword2.Text Then
            lblPasswordStatus.Text = "Passwords match!"
            lblPasswordStatus.ForeColor = Color.Green
            btnSet.Enabled = True
        Else
            lblPasswordStatus.Text = "Passwords do not match!"
            lblPasswordStatus.ForeColor = Color.Red
            btnSet.Enabled = False
        End If
    End Sub

    Private Sub txtPassword2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword2.TextChanged
        ' Mirrors the check in txtPassword_TextChanged, so an edit to either box refreshes the
        ' status.
        If txtPassword.Text = txtPassword2.Text Then
            lblPasswordStatus.Text = "Passwords match!"
            lblPasswordStatus.ForeColor = Color.Green
            btnSet.Enabled = True
        Else
            lblPasswordStatus.Text = "Passwords do not match!"
            lblPasswordStatus.ForeColor = Color.Red
            btnSet.Enabled = False
        End If
    End Sub

    Private Sub frmSetPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hlpProvider.HelpNamespace = strHelpNamespace
    End Sub
End Class
