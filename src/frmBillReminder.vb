''' <summary>
''' Dialog form that, when loaded, points its help provider at strHelpNamespace, and closes with an
''' OK result when its OK button is clicked.
''' </summary>
Public Class frmBillReminder

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmBillReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HelpProvider1.HelpNamespace = strHelpNamespace
    End Sub
End Class
