Public Class frmPassword
    ''' <summary>
    ''' The typed password opens the main database when bOpenMainDB is True, otherwise a backup.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If bOpenMainDB = True Then
            strDataStorePassword = txtPassword.Text
        Else
            strRestorePassword = txtPassword.Text
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
