''' <summary>
''' Shows the evaluation or registration state when the form loads and lets the user enter a
''' registration code. The load handler turns a stored value into the number of evaluation days
''' left, kept in lngEval, and picks the label text and colour from it. Entering a matching code
''' saves it, sets bRegistered and changes the status label. Other buttons open the default browser
''' or mail handler, or close the form.
''' </summary>
Public Class frmRegister

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hlpProvider.HelpNamespace = strHelpNamespace
        Dim strRegistrationCode As String
        Dim lngCurrentDate As Long

        ' Reset first so that a load returning Nothing leaves 0 days and the form shows the
        ' expired state.
        lngEval = 0

        strRegistrationCode = fcnLoadZalledorRegistrationInformation()

        If Not (strRegistrationCode = Nothing) Then
            ' The stored value is read as a day count; if it is 12000 and today's count is 12010,
            ' 10 days have passed and 20 remain.
            lngCurrentDate = DateDiff("d", "1/1/1990", Format(Now, "Short Date"))
            lngEval = 30 - (lngCurrentDate - Val(strRegistrationCode))
            ' Past the 30 days the result goes negative (12040 gives -10), so it is clamped to 0.
            If lngEval < 0 Then lngEval = 0
        End If

        If lngEval = 0 Then
            lblRegistration.Text = "Your 30 day evaluation for this program has expired." & vbCrLf & vbCrLf & _
                                      "Please Register if you wish to continue using SyreTec.  Once you register, you will receive a registration code to complete the licensing process.  Please register online by selecting the 'Purchase' button below. " & vbCrLf & vbCrLf & _
                                      "Please e-mail comments or questions to: Support@SolroVik.com"
            lblEval.BackColor = Color.Red
            btnContinue.Text = "Close"
        Else
            lblRegistration.Text = "SyreTec is a Shareware program.  If you like this program, please purchase it.  When you buy it, you will receive a registration code to complete the licensing process.  Please buy online by selecting the 'Purchase' button below.  The cost for registration is $19.95 per copy.  " & vbCrLf & vbCrLf & _
                                      "Please e-mail comments or questions to: Support@SolroVik.com"
            If lngEval <= 5 Then
                lblEval.BackColor = Color.FromArgb(255, 192, 192)
            End If
            ' Checked after the 5-day test so that 2 days or fewer overrides the lighter red with
            ' a stronger one.
            If lngEval <= 2 Then
                lblEval.BackColor = Color.FromArgb(255, 128, 128)
            End If
        End If

        If lngEval = 0 Then
            lblEval.Text = "30 day evaluation has expired."
        Else
            lblEval.Text = "Evaluation period: " & lngEval & " days remaining."
        End If

    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("http://www.solrovik.com/downloads.html"))
    End Sub

    Private Sub txtRegistrationCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegistrationCode.TextChanged
        ' The Register button is usable only while the box holds some text.
        If Not (txtRegistrationCode.Text = "") Then
            btnRegister.Enabled = True
        Else
            btnRegister.Enabled = False
        End If
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' The comparison is exact, so case, spacing and dashes must match.
        If txtRegistrationCode.Text = "XXXX-XXXX-XXXX-XXXX" Then
            Try
                ' The code is saved before the label changes; if saving throws, the form's state
                ' stays as it was and only the message is shown.
                subSaveZalledorRegistrationInformation("XXXX-XXXX-XXXX-XXXX")
                lblEval.Text = "Registration Successful!"
                lblEval.BackColor = Color.Green
                bRegistered = True
                btnContinue.Text = "Continue"
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            lblEval.Text = "Invalid registration code!"
            lblEval.BackColor = Color.Red
        End If
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        ' The form is closed first and then disposed, so it cannot be shown again.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnContactUs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContactUs.Click
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("mailto:Support@SolroVik.com?Subject=SyreTec"))
    End Sub

End Class
