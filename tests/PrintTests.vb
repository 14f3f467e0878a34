''' <summary>
''' Print preview and print of the register and the taxes report, on the PDF printer of cups-pdf
''' that .ci/run sets up.
''' </summary>
Public Class PrintTests
    Private iPages As Integer

    Private Sub CountPages(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        iPages += 1
    End Sub

    <Fact>
    Public Sub TheRegisterIsPreviewedAndPrintedAndTheTaxesPrinted()
        Run(Sub()
                FirstStart()
                CreateAccount("Main", "Checking", "100")
                ChooseAccount("Main")
                For iEntry As Integer = 1 To 60
                    AddPayment("Entry " & iEntry, "1")
                Next
                AddHandler Forms.frmCheckRegister.printdocCheckRegister.PrintPage, AddressOf CountPages
                Answer("PrintPreviewDialog", Sub(formAnswer)
                                                 CType(formAnswer, PrintPreviewDialog).PrintPreviewControl.Refresh()
                                                 formAnswer.Close()
                                             End Sub)
                Forms.mdiMain.mnuPrintPreview.PerformClick()
                Assert.Equal(2, iPages)
                Answer("DialogForm", Sub(formAnswer) formAnswer.AcceptButton.PerformClick())
                Forms.mdiMain.mnuPrint.PerformClick()
                Assert.Equal(4, iPages)
                Open(Forms.frmTaxes)
                Forms.frmTaxes.cmbTaxYear.Text = Today.Year.ToString
                Forms.frmTaxes.btnShowTaxItems.PerformClick()
                AddHandler Forms.frmTaxes.printdocTaxes.PrintPage, AddressOf CountPages
                Answer("DialogForm", Sub(formAnswer) formAnswer.AcceptButton.PerformClick())
                Forms.mdiMain.mnuPrint.PerformClick()
                Assert.Equal(5, iPages)
                Assert.Empty(Messages)
            End Sub)
    End Sub
End Class
