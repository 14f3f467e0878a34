''' <summary>
''' Shows the register transactions flagged as tax items, from accounts included in taxes, for the
''' year chosen in cmbTaxYear, and can print them. The transactions are grouped by category, with
''' payment and deposit subtotals and a grand total line. Choosing a year enables the show button,
''' and the click handler queries the data and builds every row of grdTaxItems. The print handlers
''' then read that grid cell by cell, so the grid must be filled before printing, or only the title,
''' headers and page number appear. iCurrentTaxRow and iCurrentPage carry the position from one
''' PrintPage call to the next, and EndPrint resets them.
''' </summary>
Public Class frmTaxes
    Private Sub cmbTaxYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTaxYear.SelectedIndexChanged
        ' Any non-empty text enables the button, even text that is not a year; the click handler
        ' rejects non-numeric text later.
        If cmbTaxYear.Text.Length > 0 Then
            btnShowTaxItems.Enabled = True
        Else
            btnShowTaxItems.Enabled = False
        End If
    End Sub

    Private Sub frmTaxes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus, so the main window's print options and highlighted
        ' link follow whichever child form is active.
        mdiMain.subEnableDisablePrintOptions(True)
        mdiMain.subSetLinkBorders(mdiMain.lnklblTaxes)
    End Sub

    Private Sub frmTaxes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HelpProvider1.HelpNamespace = strHelpNamespace
        subLoadTaxGridInfo(grdTaxItems)
    End Sub

    Public Sub subClearTaxesTab()
        ' Empties the grid but leaves cmbTaxYear as it is, so the same year can be shown again
        ' with the button.
        grdTaxItems.Rows.Clear()
    End Sub

    Private Sub btnShowTaxItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowTaxItems.Click
        'show tax items for the year selected
        Dim objRow As New DataGridViewRow
        ' Total rows use the system highlight colours, and their selection colours are set to the
        ' same values, so selecting a total row does not change how it looks.
        Dim clrForeColor As Color = Color.FromKnownColor(KnownColor.HighlightText)
        Dim clrBackColor As Color = Color.FromKnownColor(KnownColor.Highlight)
        ' Holds the category of the previous row; a change in this value is what triggers the
        ' subtotal rows and a new header.
        Dim strCurrentCategory As String = ""
        Dim dblCurrentDepositSubTotal As Double = 0.0
        Dim dblCurrentExpenseSubTotal As Double = 0.0
        Dim dtTaxItems As DataTable
        Dim datRow As DataRow
        Dim datTaxRow As DataGridViewRow
        Dim iTaxYear As Integer

        If cmbTaxYear.Text.Length > 0 Then
            ' The grid is cleared before the year is parsed, so text that is not an integer leaves
            ' the grid empty rather than showing the previous year.
            grdTaxItems.Rows.Clear()
            If Not Integer.TryParse(cmbTaxYear.Text, iTaxYear) Then Exit Sub
            ' The filter runs from 1 January to 31 December of the parsed year. Ordering by
            ' category first is required, because the loop below finds category breaks only by
            ' comparing each row with the previous one.
            dtTaxItems = fcnBuildDataTable("Select [Accounts.AcctName],[AccountRegister.ZalledorTransaction],[AccountRegister.Category],[AccountRegister.TransDate],[AccountRegister.Description],[AccountRegister.CreditAmount],[AccountRegister.DebitAmount],[AccountRegister.TransType] from (AccountRegister INNER JOIN Accounts ON AccountRegister.AcctGUID = Accounts.[GUID]) where (TransDate>=#1/1/" & iTaxYear.ToString & "# and TransDate<=#12/31/" & iTaxYear.ToString & "#) and AccountRegister.TaxItem=True and Accounts.InTaxes=True Order by AccountRegister.Category,AccountRegister.TransDate,Accounts.AcctName")
            If dtTaxItems.Rows.Count > 0 Then
                'loop thru the rows in the datatable
                For Each datRow In dtTaxItems.Rows
                    ' strCurrentCategory starts as an empty string, so the first row normally
                    ' writes a header and skips the subtotals, which are both still zero.
                    If strCurrentCategory <> datRow.Item("AccountRegister.Category") Then
                        'need to add a total row for last transaction if >0
                        If dblCurrentExpenseSubTotal > 0 Then
                            grdTaxItems.Rows.Add("Total", "", "", "", "", dblCurrentExpenseSubTotal)
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).Cells("colTaxCategory").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.BackColor = clrBackColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.ForeColor = clrForeColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionBackColor = clrBackColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionForeColor = clrForeColor
                            dblCurrentExpenseSubTotal = 0.0
                        End If
                        If dblCurrentDepositSubTotal > 0 Then
                            grdTaxItems.Rows.Add("Total", "", "", "", "", "", dblCurrentDepositSubTotal)
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).Cells("colTaxCategory").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.BackColor = clrBackColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.ForeColor = clrForeColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionBackColor = clrBackColor
                            grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionForeColor = clrForeColor
                            dblCurrentDepositSubTotal = 0.0
                        End If
                        'display category header
                        grdTaxItems.Rows.Add(datRow.Item("AccountRegister.Category"))
                        strCurrentCategory = datRow.Item("AccountRegister.Category")
                    End If
                    'display transaction
                    grdTaxItems.Rows.Add()
                    objRow = grdTaxItems.Rows(grdTaxItems.RowCount - 1)
                    objRow.Cells("colAccount").Value = datRow.Item("Accounts.AcctName")
                    objRow.Cells("colTaxTransaction").Value = datRow.Item("AccountRegister.ZalledorTransaction")
                    objRow.Cells("colTaxDate").Value = datRow.Item("AccountRegister.TransDate")
                    objRow.Cells("colTaxDescription").Value = datRow.Item("AccountRegister.Description")
                    ' Only "Deposit" and "Payment" put an amount in the grid and a subtotal. A row
                    ' with any other TransType is still listed, but with no amount.
                    Select Case datRow.Item("AccountRegister.TransType")
                        Case "Deposit"
                            objRow.Cells("colTaxDeposit").Value = datRow.Item("AccountRegister.CreditAmount")
                            dblCurrentDepositSubTotal = dblCurrentDepositSubTotal + datRow.Item("AccountRegister.CreditAmount")
                        Case "Payment"
                            objRow.Cells("colTaxPayment").Value = datRow.Item("AccountRegister.DebitAmount")
                            dblCurrentExpenseSubTotal = dblCurrentExpenseSubTotal + datRow.Item("AccountRegister.DebitAmount")
                    End Select
                Next
                'need to write total line for last transaction
                If dblCurrentExpenseSubTotal > 0 Then
                    grdTaxItems.Rows.Add("Total", "", "", "", "", dblCurrentExpenseSubTotal)
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).Cells("colTaxCategory").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.BackColor = clrBackColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.ForeColor = clrForeColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionBackColor = clrBackColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionForeColor = clrForeColor
                    dblCurrentExpenseSubTotal = 0.0
                End If
                If dblCurrentDepositSubTotal > 0 Then
                    grdTaxItems.Rows.Add("Total", "", "", "", "", "", dblCurrentDepositSubTotal)
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).Cells("colTaxCategory").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.BackColor = clrBackColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.ForeColor = clrForeColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionBackColor = clrBackColor
                    grdTaxItems.Rows(grdTaxItems.RowCount - 1).DefaultCellStyle.SelectionForeColor = clrForeColor
                    dblCurrentDepositSubTotal = 0.0
                End If
                ' The two subtotal variables are reused as grand-total accumulators, so they are
                ' zeroed again here.
                dblCurrentDepositSubTotal = 0.0
                dblCurrentExpenseSubTotal = 0.0
                'loop thru rows to accumulate the total rows
                For Each datTaxRow In grdTaxItems.Rows
                    If datTaxRow.Cells("colTaxCategory").Value = "Total" Then
                        ' Empty cells (Nothing) are skipped, so a total row that has only one of
                        ' the two amounts adds nothing for the other column.
                        If datTaxRow.Cells("colTaxPayment").Value <> Nothing Then dblCurrentExpenseSubTotal = dblCurrentExpenseSubTotal + datTaxRow.Cells("colTaxPayment").Value
                        If datTaxRow.Cells("colTaxDeposit").Value <> Nothing Then dblCurrentDepositSubTotal = dblCurrentDepositSubTotal + datTaxRow.Cells("colTaxDeposit").Value
                    End If
                Next
                'write grand total line
                grdTaxItems.Rows.Add("Grand Totals", "", "", "", "", dblCurrentExpenseSubTotal, dblCurrentDepositSubTotal)
                grdTaxItems.Rows(grdTaxItems.RowCount - 1).Cells("colTaxCategory").Style.Alignment = DataGridViewContentAlignment.MiddleRight
                dblCurrentDepositSubTotal = 0.0
                dblCurrentExpenseSubTotal = 0.0
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub printdocTaxes_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles printdocTaxes.EndPrint
        ' Resets the row and page counters, so the next print or preview starts again at the first
        ' grid row and page 1.
        iCurrentTaxRow = 0
        iCurrentPage = 1
    End Sub

    Private Sub printdocTaxes_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printdocTaxes.PrintPage
        Dim fntPrint As Font
        ' A new font is created on every page and disposed at the end of the handler.
        fntPrint = New Font("Arial", 10, FontStyle.Regular)

        Dim fontheight As Single = fntPrint.GetHeight
        Dim strLine As String
        Dim Ypos As Single, Xpos1 As Single, Xpos5 As Single, pagetopmargin As Single, pagebottommargin As Single
        Dim pageleftmargin As Single, pagerightmargin As Single
        Dim width1, width5, width6, rowsonline As Integer
        Dim titleXtestPos As Single
        Dim Xpos2 As Single, Xpos3 As Single, Xpos4 As Single, Xpos7 As Single, Xpos8 As Single
        Dim iRow As Integer

        Dim strCell1, strCell5 As String

        pageleftmargin = e.MarginBounds.Left
        pagerightmargin = e.MarginBounds.Right
        pagetopmargin = e.MarginBounds.Top
        pagebottommargin = e.MarginBounds.Bottom
        rowsonline = 0

        Xpos1 = pageleftmargin + 0
        Xpos2 = pageleftmargin + 100
        ' Landscape moves the Transaction, Date and Description columns 50 units further right.
        ' That widens the account column to 160 units in landscape, against 110 in portrait, and
        ' width6 is whatever space is left before the two amount columns.
        If e.PageSettings.Landscape = False Then
            Xpos3 = pageleftmargin + 220
            Xpos4 = pageleftmargin + 300
            width5 = Xpos3 - Xpos2 - 10
            Xpos5 = pageleftmargin + 380
            width6 = pagerightmargin - 180 - Xpos5
        Else
            Xpos3 = pageleftmargin + 270
            Xpos4 = pageleftmargin + 350
            width5 = Xpos3 - Xpos2 - 10
            Xpos5 = pageleftmargin + 430
            width6 = pagerightmargin - 180 - Xpos5
        End If
        Xpos7 = pagerightmargin - 100
        Xpos8 = pagerightmargin

        strLine = "Tax Information for Tax Year " & cmbTaxYear.Text

        width1 = e.Graphics.MeasureString(strLine, fntPrint).ToSize.Width
        ' Centres the title between the margins. Example: with margins at 100 and 750 and a title
        ' 200 wide, the title is drawn at 425 - 100 = 325.
        titleXtestPos = (pageleftmargin + ((pagerightmargin - pageleftmargin) / 2)) - (width1 / 2)
        e.Graphics.DrawString(strLine, fntPrint, Brushes.Black, titleXtestPos, pagetopmargin)
        Ypos = pagetopmargin + fontheight * 2
        'print column headers
        e.Graphics.DrawString("Category", fntPrint, Brushes.Black, Xpos1, Ypos)
        e.Graphics.DrawString("Account", fntPrint, Brushes.Black, Xpos2, Ypos)
        e.Graphics.DrawString("Transaction", fntPrint, Brushes.Black, Xpos3, Ypos)
        e.Graphics.DrawString("Date", fntPrint, Brushes.Black, Xpos4, Ypos)
        e.Graphics.DrawString("Description", fntPrint, Brushes.Black, Xpos5, Ypos)
        ' The amount headers are right-aligned by subtracting their measured width from the
        ' column's right edge, Xpos7 or Xpos8, matching how the amounts are drawn below.
        e.Graphics.DrawString("Payment", fntPrint, Brushes.Black, Xpos7 - e.Graphics.MeasureString("Payment", fntPrint).ToSize.Width, Ypos)
        e.Graphics.DrawString("Deposit", fntPrint, Brushes.Black, Xpos8 - e.Graphics.MeasureString("Deposit", fntPrint).ToSize.Width, Ypos)
        Ypos = Ypos + (fontheight * 1)
        e.Graphics.DrawLine(Pens.Black, pageleftmargin, Ypos, pagerightmargin, Ypos)
        ' Printing resumes at iCurrentTaxRow, which the previous page left at the first row it did
        ' not print.
        For iRow = iCurrentTaxRow To grdTaxItems.RowCount - 1
            Select Case grdTaxItems.Rows(iRow).Cells("colTaxCategory").Value
                Case "Total", "Grand Totals"
                    e.Graphics.DrawLine(Pens.Black, pageleftmargin, Ypos, pagerightmargin, Ypos)
                    ' "Total" and "Grand Totals" get a rule above them and are right-aligned so
                    ' they end at the account column's left edge.
                    e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colTaxCategory").Value, fntPrint, Brushes.Black, Xpos2 - e.Graphics.MeasureString(grdTaxItems.Rows(iRow).Cells("colTaxCategory").Value, fntPrint).ToSize.Width, Ypos)
                Case Else
                    e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colTaxCategory").Value, fntPrint, Brushes.Black, Xpos1, Ypos)
            End Select
            ' Account names wider than the column are shortened with fcnTrimString before drawing,
            ' so they do not run into the Transaction column.
            If e.Graphics.MeasureString(grdTaxItems.Rows(iRow).Cells("colAccount").Value, fntPrint).ToSize.Width > width5 Then
                strCell1 = fcnTrimString(grdTaxItems.Rows(iRow).Cells("colAccount").Value, width5, fntPrint, e)
                e.Graphics.DrawString(strCell1, fntPrint, Brushes.Black, Xpos2, Ypos)
            Else
                e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colAccount").Value, fntPrint, Brushes.Black, Xpos2, Ypos)
            End If
            e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colTaxTransaction").Value, fntPrint, Brushes.Black, Xpos3, Ypos)
            ' Dates are right-aligned to a point 76 units past the start of the date column.
            e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colTaxDate").Value, fntPrint, Brushes.Black, Xpos4 + 76 - e.Graphics.MeasureString(grdTaxItems.Rows(iRow).Cells("colTaxDate").Value, fntPrint).ToSize.Width, Ypos)
            If e.Graphics.MeasureString(grdTaxItems.Rows(iRow).Cells("colTaxDescription").Value, fntPrint).ToSize.Width > width6 Then
                strCell5 = fcnTrimString(grdTaxItems.Rows(iRow).Cells("colTaxDescription").Value, width6, fntPrint, e)
                e.Graphics.DrawString(strCell5, fntPrint, Brushes.Black, Xpos5, Ypos)
            Else
                e.Graphics.DrawString(grdTaxItems.Rows(iRow).Cells("colTaxDescription").Value, fntPrint, Brushes.Black, Xpos5, Ypos)
            End If
            ' IsNumeric skips empty cells and header rows, so only real amounts are formatted as
            ' currency. They are right-aligned to the same edges as their headers.
            If IsNumeric(grdTaxItems.Rows(iRow).Cells("colTaxPayment").Value) Then e.Graphics.DrawString(FormatCurrency(grdTaxItems.Rows(iRow).Cells("colTaxPayment").Value, 2), fntPrint, Brushes.Black, Xpos7 - e.Graphics.MeasureString(FormatCurrency(grdTaxItems.Rows(iRow).Cells("colTaxPayment").Value, 2), fntPrint).ToSize.Width, Ypos)
            If IsNumeric(grdTaxItems.Rows(iRow).Cells("colTaxDeposit").Value) Then e.Graphics.DrawString(FormatCurrency(grdTaxItems.Rows(iRow).Cells("colTaxDeposit").Value, 2), fntPrint, Brushes.Black, Xpos8 - e.Graphics.MeasureString(FormatCurrency(grdTaxItems.Rows(iRow).Cells("colTaxDeposit").Value, 2), fntPrint).ToSize.Width, Ypos)
            'increment line and check for end of page
            If grdTaxItems.Rows(iRow).Cells("colTaxCategory").Value = "Total" Then
                Ypos = Ypos + (fontheight * 2)
            Else
                Ypos = Ypos + (fontheight * 1)
            End If
            ' The counter is advanced before the page-full test, so the row just drawn is not
            ' repeated on the next page.
            iCurrentTaxRow += 1
            ' The page ends once the next line would fall within ten line heights of the bottom of
            ' the page. Example: with a line height of 16 on a page 1100 high, the break comes
            ' after Ypos passes 940.
            If Ypos > e.PageBounds.Height - (fontheight * 10) Then Exit For
        Next
        'write page number at bottom of page
        e.Graphics.DrawString("Page " & iCurrentPage, fntPrint, Brushes.Black, pagerightmargin - e.Graphics.MeasureString("Page " & iCurrentPage, fntPrint).ToSize.Width, pagebottommargin)
        iCurrentPage += 1
        'check to see if there are more rows to print
        If iCurrentTaxRow < grdTaxItems.RowCount Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        fntPrint.Dispose()

    End Sub
End Class
