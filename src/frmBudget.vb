''' <summary>
''' Builds a monthly budget view: for each category marked as in the budget with a goal, it sums
''' that month's payment transactions, fills the grid with goal, actual and difference, then charts
''' actual against goal and totals both columns. Loading sets the month and year boxes to today and
''' runs the budget once; the button reruns it for whatever month and year are entered. Clicking a
''' Category cell queries that category's payments for the same month and passes them to
''' subGetBudgetDetailInfo. Activation turns print options off and marks the budget link on mdiMain.
''' </summary>
Public Class frmBudget

    ''' <summary>
    ''' Activated fires every time the form regains focus, so the print state and link border are
    ''' reapplied whenever the user switches back from another child window.
    ''' </summary>
    Private Sub frmBudget_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Activated

        'Turn Print and Print Preview Off
        mdiMain.subEnableDisablePrintOptions(False)

        'Set the border of the linklabel to indicate the user is currently in the frmBudget
        mdiMain.subSetLinkBorders(mdiMain.lnklblBudget)

    End Sub

    Private Sub frmBudget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        'Set the icon
        Me.Icon = mdiMain.Icon

        'Set HelpProvider
        Me.HelpProvider1.HelpNamespace = modSyreTec.strHelpNamespace

        'Initialize the controls to the current year and month
        cmbBudgetMonth.Text = Now.Month
        ' Both boxes must be filled before subGetBudgetInfo runs, because it exits at once if
        ' either is empty.
        cmbBudgetYear.Text = Now.Year

        'Get the list of Budget items
        subGetBudgetInfo()

    End Sub

#Region "Budget Information"

    ''' <summary>
    ''' Clears and refills the grid, then rebuilds the chart from the grid's cells, so the chart and
    ''' totals always reflect exactly the rows the grid holds.
    ''' </summary>
    Public Sub subGetBudgetInfo()

        'Purpose: Get a list of Budget items
        'Parameters: None
        'Returns: None
        Dim tblCategories As DataTable
        Dim rowCategory As DataRow
        Dim dataSplitRow As DataRow
        Dim selectedRows() As DataRow
        Dim intEntry As Integer
        Dim dblHundredPercent As Double
        Dim dblActualPercent As Double
        Dim dblTransactionAmount As Double = 0
        Dim chtPoint As DataVisualization.Charting.DataPoint
        Dim chtPoint2 As DataVisualization.Charting.DataPoint


        'See if the budget needs to run
        If cmbBudgetMonth.Text.Length = 0 Or cmbBudgetYear.Text.Length = 0 Then Exit Sub

        'First Load all the budgeted categories
        grdBudget.Rows.Clear()

        ' Grid rows follow this alphabetical order of category descriptions.
        tblCategories = fcnBuildDataTable("Select * from Categories where InBudget=True Order by CategoryDescription")
        If tblCategories.Rows.Count > 0 Then
            ' The date window runs from the first of the chosen month up to, but not including,
            ' the first of the next month; DateAdd carries December over into January of the
            ' following year.
            Dim daBudget As DataTable

            'Select all the payment transactions for the month
            daBudget = fcnBuildDataTable("Select * from BudgetDetail where (TransDate >= #" & cmbBudgetMonth.Text & _
                                           "/1/" & cmbBudgetYear.Text & "# and TransDate < #" & _
                                           Format(DateAdd(DateInterval.Month, 1, DateSerial(cmbBudgetYear.Text, cmbBudgetMonth.Text, 1)), "MM\/dd\/yyyy") & _
                                           "#) and TransType='Payment' Order by AccountRegister.Category, SplitEntry.Category")

            ' A category whose goal is null or zero (Nothing compares equal to zero here) gets no
            ' grid row and is left out of the chart and totals.
            For Each rowCategory In tblCategories.Rows

                'Enter the goal amount
                If Not IsDBNull(rowCategory("Goal")) AndAlso rowCategory("Goal") <> Nothing Then
                    grdBudget.Rows.Add(rowCategory("CategoryDescription"), _
                                       FormatCurrency(rowCategory("Goal")))

                    ' The running sum restarts for each category. After summing, the goal and
                    ' actual cells hold currency strings that are converted back to numbers for
                    ' the difference, e.g. goal 200 and actual 250 give -50.
                    dblTransactionAmount = 0

                    'Select the transactions that match this category
                    selectedRows = daBudget.Select(" AccountRegister.Category = '" & rowCategory("CategoryDescription").ToString.Replace("'", "''") & _
                                                    "' or SplitEntry.Category='" & rowCategory("CategoryDescription").ToString.Replace("'", "''") & "'")

                    ' The filter matches either the register's category or a split's category,
                    ' with single quotes doubled so descriptions containing apostrophes still
                    ' parse.
                    For intEntry = 0 To selectedRows.Length - 1
                        dataSplitRow = selectedRows(intEntry)

                        ' A split transaction is counted by the split's Amount, any other by its
                        ' DebitAmount; FormatNumber rounds each value before it is added.
                        If dataSplitRow("AccountRegister.Category") = "Split Transaction" Then
                            dblTransactionAmount += CDbl(FormatNumber(dataSplitRow("Amount")))
                        Else
                            dblTransactionAmount += CDbl(FormatNumber(dataSplitRow("DebitAmount")))
                        End If

                    Next intEntry

                    'Place the amount in the budget Detail
                    grdBudget.Rows(grdBudget.RowCount - 1).Cells("colBudgetActual").Value = FormatCurrency(dblTransactionAmount)

                    'Compute the difference
                    grdBudget.Rows(grdBudget.RowCount - 1).Cells("colBudgetDifference").Value = _
                        FormatCurrency(grdBudget.Rows(grdBudget.RowCount - 1).Cells("colBudgetGoal").Value - _
                                       grdBudget.Rows(grdBudget.RowCount - 1).Cells("colBudgetActual").Value)


                End If

            Next rowCategory

        End If
        'Dispose of Objects
        tblCategories.Dispose()
        tblCategories = Nothing


        'Chart the goal and current amounts
        dblHundredPercent = 0
        dblActualPercent = 0
        ' Clearing both series keeps repeated runs from appending duplicate points.
        chrtBudget.Series("seriesActual").Points.Clear()
        chrtBudget.Series("seriesGoal").Points.Clear()

        ' Points are added in reverse grid order, last category first.
        For intEntry = grdBudget.RowCount - 1 To 0 Step -1

            'Instantiate a chart point and add it to the chart
            chtPoint = New DataVisualization.Charting.DataPoint
            ' Each grid row yields one point in the actual series and one in the goal series,
            ' sharing the same label.
            chtPoint2 = New DataVisualization.Charting.DataPoint

            ' Long names are cut to 22 characters plus "...", so a 30-character name becomes a
            ' 25-character label; names of 25 or fewer are kept whole.
            If grdBudget.Rows(intEntry).Cells("colBudgetCategory").Value.ToString.Length > 25 Then

                'Add the actual
                chtPoint.AxisLabel = grdBudget.Rows(intEntry).Cells("colBudgetCategory").Value.ToString.Substring(0, 22) & "..."
                chtPoint.ToolTip = grdBudget.Rows(intEntry).Cells("colBudgetActual").Value.ToString

                'Add the goal
                chtPoint2.AxisLabel = grdBudget.Rows(intEntry).Cells("colBudgetCategory").Value.ToString.Substring(0, 22) & "..."
                chtPoint2.ToolTip = grdBudget.Rows(intEntry).Cells("colBudgetGoal").Value.ToString

            Else
                'Add the actual
                chtPoint.AxisLabel = CStr(grdBudget.Rows(intEntry).Cells("colBudgetCategory").Value)
                chtPoint.ToolTip = grdBudget.Rows(intEntry).Cells("colBudgetActual").Value.ToString

                'Add the goal
                chtPoint2.AxisLabel = CStr(grdBudget.Rows(intEntry).Cells("colBudgetCategory").Value)
                chtPoint2.ToolTip = grdBudget.Rows(intEntry).Cells("colBudgetGoal").Value.ToString
            End If

            'Flag as red if we are over budget
            If CDbl(grdBudget.Rows(intEntry).Cells("colBudgetGoal").Value) < CDbl(grdBudget.Rows(intEntry).Cells("colBudgetActual").Value) Then
                chtPoint.Color = Drawing.Color.Red
            End If

            'Add the Cost
            chtPoint.YValues(0) = CDbl(grdBudget.Rows(intEntry).Cells("colBudgetActual").Value)
            chrtBudget.Series("seriesActual").Points.Add(chtPoint)

            'Add the Goal
            chtPoint2.YValues(0) = CDbl(grdBudget.Rows(intEntry).Cells("colBudgetGoal").Value)
            chrtBudget.Series("seriesGoal").Points.Add(chtPoint2)

            'Increment the totals shown under the chart
            dblActualPercent += grdBudget.Rows(intEntry).Cells("colBudgetActual").Value
            dblHundredPercent += grdBudget.Rows(intEntry).Cells("colBudgetGoal").Value

        Next intEntry

        'Show the totals
        lblActualTotal.Text = FormatCurrency(dblActualPercent)
        lblBudgetedTotal.Text = FormatCurrency(dblHundredPercent)

    End Sub

    Private Sub btnShowBudget_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btnShowBudget.Click

        ' Recomputes using the month and year currently typed or selected.
        subGetBudgetInfo()

    End Sub

#End Region


    ''' <summary>
    ''' Only clicks in the column headed "Category" do anything; other columns fall through the
    ''' Select Case.
    ''' </summary>
    Private Sub grdBudget_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdBudget.CellContentClick

        Dim daBudget As New DataTable
        Dim strCategory As String

        'Check if we are in the header
        If e.RowIndex = -1 Then Exit Sub

        Select Case grdBudget.Columns(e.ColumnIndex).HeaderText

            Case "Category"

                ' Quotes are doubled so the category can sit inside the SQL string literal.
                strCategory = Replace(grdBudget.Rows(e.RowIndex).Cells("colBudgetCategory").Value, "'", "''")

                ' Uses the same month window and payment filter as the budget totals, so the
                ' detail rows add up to the category's actual amount, ordered by date and then
                ' description.
                daBudget = fcnBuildDataTable("Select * from BudgetDetail where (AccountRegister.Category='" & strCategory & _
                                             "' or SplitEntry.Category='" & strCategory & _
                                             "') and TransType='Payment' and (TransDate >= #" & cmbBudgetMonth.Text & _
                                             "/1/" & cmbBudgetYear.Text & "# and TransDate < #" & _
                                             Format(DateAdd(DateInterval.Month, 1, DateSerial(cmbBudgetYear.Text, cmbBudgetMonth.Text, 1)), "MM\/dd\/yyyy") & _
                                             "#) Order by TransDate,AccountRegister.Description")

                ' The detail view opens only when the category has at least one payment in that
                ' month.
                If daBudget.Rows.Count > 0 Then subGetBudgetDetailInfo(daBudget, "Budget Detail")

        End Select


    End Sub

End Class
