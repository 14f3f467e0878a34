''' <summary>
''' Print preview and print of the register and the taxes report, on the PDF printer of cups-pdf
''' that .ci/run sets up.
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' Counts PrintPage events for every print in the test. It is never reset, so each assertion
    ''' below is a running total.
    ''' </summary>
    Private iPages As Integer

    Private Sub CountPages(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        iPages += 1
    End Sub

    ''' <summary>Whether cups-pdf writes a job into the user's PDF folder (under the passwd home) within 20 s.</summary>
    Private Function PrintedSince(ByVal dateStart As Date) As Boolean
        ' The home folder is the sixth field of the user's passwd entry. First throws if the user
        ' has no entry.
        Dim strFolder As String = IO.Path.Combine(IO.File.ReadAllLines("/etc/passwd").First(Function(strEntry) strEntry.StartsWith(Environment.UserName & ":")).Split(":"c)(5), "PDF")
        ' 80 tries at 250 ms give the 20 s limit. Any PDF written at or after dateStart counts.
        For iTry As Integer = 1 To 80
            If IO.Directory.Exists(strFolder) AndAlso IO.Directory.GetFiles(strFolder, "*.pdf").Any(Function(strFile) IO.File.GetLastWriteTime(strFile) >= dateStart) Then Return True
            Threading.Thread.Sleep(250)
        Next
        Return False
    End Function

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
                ' Sixty payments fill two pages, so the preview raises PrintPage twice.
                Assert.Equal(2, iPages)
                ' Accepting the print dialog starts the job. The answer is queued before the menu
                ' click that shows the dialog.
                Answer("DialogForm", Sub(formAnswer) formAnswer.AcceptButton.PerformClick())
                Dim dateStart As Date = Now
                Forms.mdiMain.mnuPrint.PerformClick()
                ' The print repeats the two pages: 2 + 2 = 4.
                Assert.Equal(4, iPages)
                ' A print after a preview reaches the printer.
                Assert.True(PrintedSince(dateStart))
                Open(Forms.frmTaxes)
                Forms.frmTaxes.cmbTaxYear.Text = Today.Year.ToString
                Forms.frmTaxes.btnShowTaxItems.PerformClick()
                AddHandler Forms.frmTaxes.printdocTaxes.PrintPage, AddressOf CountPages
                Answer("DialogForm", Sub(formAnswer) formAnswer.AcceptButton.PerformClick())
                Forms.mdiMain.mnuPrint.PerformClick()
                ' The taxes report for the one payment-laden year takes a single page: 4 + 1 = 5.
                Assert.Equal(5, iPages)
                Assert.Empty(Messages)
            End Sub)
    End Sub
End Class
