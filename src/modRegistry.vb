' Saves and restores window sizes and positions, grid and list column widths, splitter positions,
' colours, view options and data and registration locations through the Windows registry. Each
' save routine has a matching load routine that reads the same value names. Grid column widths are
' stored as one string of "Name,Width" pairs joined by ";", and loads look each column up by name.
' Each splitter distance is saved together with its container's width, so that on load the
' distance can be scaled to the container's current width. Load routines that throw partway
' through log the error, and the values after the failing one are not applied.
Imports Microsoft.Win32

''' <summary>
''' All settings live under HKEY_CURRENT_USER\Software\SolroVik\SyreTec. The exceptions are
''' registration data, kept under the same path in HKEY_LOCAL_MACHINE, and list view widths, kept in
''' per-list subkeys. Every open uses CreateSubKey, which creates the key when it is missing, and
''' load routines leave a control unchanged when its value is missing.
''' </summary>
Module modRegistry

    Public strFontName As String
    Public strFontSize As String

#Region "Main form/List Columns"

    ''' <summary>
    ''' Save the main form size, and main grid column widths to the registry.
    ''' </summary>
    ''' <param name="frm"></param>
    ''' <param name="grd">Accounts register grid</param>
    ''' <param name="grdSpendingPay"></param>
    ''' <param name="grdSpendingDeposit"></param>
    ''' <param name="grdBudget"></param>
    ''' <remarks></remarks>
    Sub subSaveMainFormInfo(ByVal frm As Form, ByVal grd As DataGridView, ByVal grdSpendingPay As DataGridView, _
                            ByVal grdSpendingDeposit As DataGridView, ByVal grdBudget As DataGridView)
        Dim strColumns As String = ""

        ' Nothing is written unless the MDI main window is in the Normal state, whatever frm is;
        ' when it is maximised or minimised, even the grid widths and options are not saved.
        If mdiMain.WindowState = FormWindowState.Normal Then
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
            Dim i As Integer

            'main form information - ALL
            If mdiMain.Visible Then
                'NOTE: -32000 is minimised
                If frm.DesktopLocation.X <> -32000 Then
                    ' Location and size are each stored as one "X,Y" or "Width,Height" string,
                    ' which subLoadMainFormInfo splits on the comma.
                    key.SetValue("MainFormLocation", frm.DesktopLocation.X & "," & frm.DesktopLocation.Y, RegistryValueKind.String)
                    key.SetValue("MainFormSize", frm.Size.Width & "," & frm.Size.Height, RegistryValueKind.String)
                End If
            End If

            'Check Register Columns
            If grd.ColumnCount > 0 Then
                ' The loop starts at 1, so the register grid's first column is never written and
                ' keeps its designer width after a load.
                For i = 1 To grd.ColumnCount - 1
                    ' Each column adds "Name,Width;", for example "Date,80;Payee,200;".
                    strColumns = strColumns & grd.Columns(i).Name & "," & grd.Columns(i).Width & ";"
                Next
                ' Removes the trailing ";" so that splitting on load yields no empty last entry;
                ' "Date,80;Payee,200;" becomes "Date,80;Payee,200".
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue("AcctRegisterColumns", strColumns, RegistryValueKind.String)
            End If

            'Spending Payment information
            strColumns = ""
            If grdSpendingPay.ColumnCount > 0 Then
                For i = 0 To grdSpendingPay.ColumnCount - 1
                    strColumns = strColumns & grdSpendingPay.Columns(i).Name & "," & grdSpendingPay.Columns(i).Width & ";"
                Next
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue("SpendingPaymentColumns", strColumns, RegistryValueKind.String)
            End If

            'Spending Deposit information
            strColumns = ""
            If grdSpendingDeposit.ColumnCount > 0 Then
                For i = 0 To grdSpendingDeposit.ColumnCount - 1
                    strColumns = strColumns & grdSpendingDeposit.Columns(i).Name & "," & grdSpendingDeposit.Columns(i).Width & ";"
                Next
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue("SpendingDepositColumns", strColumns, RegistryValueKind.String)
            End If
            ' The container width is saved with the distance so the load can rescale the splitter
            ' when the form opens at a different width.
            key.SetValue("SpendingSplitterLocation", frmSpending.splitcontainerSpending.SplitterDistance.ToString, RegistryValueKind.String)
            key.SetValue("SpendingSplitContainerWidth", frmSpending.splitcontainerSpending.Width.ToString, RegistryValueKind.String)

            'Budget information
            strColumns = ""
            If grdBudget.ColumnCount > 0 Then
                For i = 0 To grdBudget.ColumnCount - 1
                    strColumns = strColumns & grdBudget.Columns(i).Name & "," & grdBudget.Columns(i).Width & ";"
                Next
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue("BudgetColumns", strColumns, RegistryValueKind.String)
            End If
            key.SetValue("BudgetSplitterLocation", frmBudget.splitcontainerBudget.SplitterDistance.ToString, RegistryValueKind.String)
            key.SetValue("BudgetSplitContainerWidth", frmBudget.splitcontainerBudget.Width.ToString, RegistryValueKind.String)

            'main form navigation splitter
            key.SetValue("LeftNavSplitterLocation", mdiMain.splitcontainerLeftNav.SplitterDistance.ToString, RegistryValueKind.String)
            key.SetValue("LeftNavSplitContainerWidth", mdiMain.splitcontainerLeftNav.Width.ToString, RegistryValueKind.String)

            'Main Form Splitter
            key.SetValue("MainSplitterLocation", mdiMain.splitterMain.SplitPosition.ToString, RegistryValueKind.String)

            'Main Form Recurring column widths
            key.SetValue("MainRecurDescriptionWidth", mdiMain.lstvwPayRecurring.Columns(0).Width, RegistryValueKind.DWord)
            ' Recurring list widths are stored as DWords, unlike the grid widths, and are read
            ' back by column index 0 to 2 rather than by name.
            key.SetValue("MainRecurDateWidth", mdiMain.lstvwPayRecurring.Columns(1).Width, RegistryValueKind.DWord)
            key.SetValue("MainRecurAmountWidth", mdiMain.lstvwPayRecurring.Columns(2).Width, RegistryValueKind.DWord)

            ' The saved text must match one of the cases in the Select Case of subLoadMainFormInfo
            ' ("1 Month", "2 Months", "3 Months", "6 Months", "Custom") to affect the date picker
            ' on load.
            key.SetValue("CheckRegisterView", frmCheckRegister.cmbRegisterView.Text, RegistryValueKind.String)
            If frmCheckRegister.cmbRegisterView.Text = "Custom" Then
                ' The start date is saved only for the Custom view, because the other views work
                ' out their date from the current time on load.
                key.SetValue("CheckRegisterStartDate", FormatDateTime(frmCheckRegister.datetimeRegisterView.Value, DateFormat.ShortDate), RegistryValueKind.String)
            End If

            'unreconciled only options
            key.SetValue("UnReconciledOnly", frmCheckRegister.chkUnreconciled.Checked.ToString, RegistryValueKind.String)

            'Show pending automatic transactions
            key.SetValue("ShowPendingAutoTransactions", mdiMain.mnuIncludeAutoTrans.Checked.ToString, RegistryValueKind.String)

            'bill reminder at startup
            key.SetValue("BillReminder", mdiMain.systrayBillReminder.Checked, RegistryValueKind.DWord)

            ' Close releases the handle; the key is opened again by each routine that needs it.
            key.Close()
        End If
    End Sub
    ''' <summary>
    ''' Save list view column widths.
    ''' </summary>
    ''' <param name="lstvwListView">List view object to save.</param>
    ''' <param name="strRegKey">Registry Key</param>
    ''' <remarks></remarks>
    Sub subSaveListViewColumnWidths(ByVal lstvwListView As ListView, ByVal strRegKey As String)
        ' Each list view gets its own subkey under the application key, named by strRegKey, and
        ' inside it one DWord per column named by the column index ("0", "1", ...).
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec\" & strRegKey, RegistryKeyPermissionCheck.ReadWriteSubTree)
        Dim i As Integer

        For i = 0 To lstvwListView.Columns.Count - 1
            key.SetValue(CStr(i), lstvwListView.Columns(i).Width, RegistryValueKind.DWord)
        Next
        key.Close()
    End Sub

    ''' <summary>
    ''' Loads the previously saved list view column widths.
    ''' </summary>
    ''' <param name="lstvwListView"></param>
    ''' <param name="strRegKey"></param>
    ''' <remarks></remarks>
    Sub subLoadListViewColumnWidths(ByVal lstvwListView As ListView, ByVal strRegKey As String)
        ' Must be called with the same strRegKey as the save so that the index-named values line
        ' up with the same columns.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec\" & strRegKey, RegistryKeyPermissionCheck.ReadWriteSubTree)
        Dim i As Integer

        For i = 0 To lstvwListView.Columns.Count - 1
            ' Columns without a stored value keep their width, and stored values for indexes
            ' beyond the list's current column count are never read.
            If key.GetValue(CStr(i)) <> Nothing Then
                lstvwListView.Columns(i).Width = key.GetValue(CStr(i))
            End If
        Next
        key.Close()
    End Sub

    ''' <summary>
    ''' Loads the main form size and column widths.
    ''' </summary>
    ''' <remarks></remarks>
    Sub subLoadMainFormInfo()
        Dim x, y As Integer
        ' The key is opened before the Try and closed after it, so it is released whether or not a
        ' setting fails to load.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
        Dim strColumns() As String = {}
        Dim i As Integer
        Dim strSpendingPmtColumns() As String = {}
        Dim j As Integer
        Dim strSpendingDepositColumns() As String = {}
        Dim intSpendingSplitX, intSpendingSplitX2 As Integer
        Dim k As Integer
        Dim intBudgetX, intBudgetX2 As Integer
        Dim intMainX As Integer
        Dim intLeftNavX, intLeftNavX2 As Integer

        Try
            'main form info
            If key.GetValue("MainFormLocation") <> Nothing Then
                ' The "X,Y" string is split on the comma; for "120,80", First gives 120 and Last
                ' gives 80.
                x = CInt(key.GetValue("MainFormLocation").ToString.Split(CChar(",")).First)
                y = CInt(key.GetValue("MainFormLocation").ToString.Split(CChar(",")).Last)
                mdiMain.DesktopLocation = New Point(x, y)
            End If
            If key.GetValue("MainFormSize") <> Nothing Then
                x = CInt(key.GetValue("MainFormSize").ToString.Split(CChar(",")).First)
                y = CInt(key.GetValue("MainFormSize").ToString.Split(CChar(",")).Last)
                mdiMain.Size = New Point(x, y)
            End If

            'color information for form
            If key.GetValue("BackColor") <> Nothing Then
                clrBackColor = Color.FromArgb(CInt(key.GetValue("BackColor")))
            End If

            'Check Register column widths
            strColumns = Split(key.GetValue("AcctRegisterColumns"), ";")

            ' Split of a missing value gives a one-element array holding an empty string, so the
            ' length check skips it; only lists of two or more entries are applied.
            If strColumns.Length > 1 Then
                For i = 0 To strColumns.Length - 1
                    ' Each entry is split into a column name and a width; a name that no longer
                    ' exists in the grid raises an exception, which ends the Try and skips every
                    ' later setting.
                    frmCheckRegister.grdCheckRegister.Columns(strColumns(i).Split(CChar(",")).First).Width = CInt(strColumns(i).Split(CChar(",")).Last)
                Next
            End If

            'Spending Payment information
            If key.GetValue("SpendingPaymentColumns") <> Nothing Then
                ' Unlike the register columns, this list is guarded by checking that the value
                ' exists, so a single-column list is also applied.
                strSpendingPmtColumns = Split(key.GetValue("SpendingPaymentColumns"), ";")

                For j = 0 To strSpendingPmtColumns.Length - 1
                    frmSpending.grdSpendingPayments.Columns(strSpendingPmtColumns(j).Split(CChar(",")).First).Width = CInt(strSpendingPmtColumns(j).Split(CChar(",")).Last)
                Next
            End If

            'Spending Deposit information
            If key.GetValue("SpendingDepositColumns") <> Nothing Then
                strSpendingDepositColumns = Split(key.GetValue("SpendingDepositColumns"), ";")

                For k = 0 To strSpendingDepositColumns.Length - 1
                    frmSpending.grdSpendingDeposits.Columns(strSpendingDepositColumns(k).Split(CChar(",")).First).Width = CInt(strSpendingDepositColumns(k).Split(CChar(",")).Last)
                Next
            End If

            'spending form splitter
            If key.GetValue("SpendingSplitterLocation") <> Nothing And key.GetValue("SpendingSplitContainerWidth") <> Nothing Then
                ' Both values were stored as text by subSaveMainFormInfo, and CInt converts them
                ' back.
                intSpendingSplitX = CInt(key.GetValue("SpendingSplitterLocation"))
                intSpendingSplitX2 = CInt(key.GetValue("SpendingSplitContainerWidth"))

                ' Scales the saved distance by the ratio of current to saved width; a saved 300 in
                ' a 900-wide container becomes 400 when the container is now 1200 wide. A saved
                ' width of 0 raises a divide error, which is caught and logged.
                frmSpending.splitcontainerSpending.SplitterDistance = CInt((intSpendingSplitX * frmSpending.splitcontainerSpending.Width) / intSpendingSplitX2)
            End If

            'Budget information
            If key.GetValue("BudgetSplitterLocation") <> Nothing And key.GetValue("BudgetSplitContainerWidth") <> Nothing Then
                intBudgetX = CInt(key.GetValue("BudgetSplitterLocation"))
                intBudgetX2 = CInt(key.GetValue("BudgetSplitContainerWidth"))

                ' Same proportional scaling as the spending splitter, using the budget container's
                ' saved and current widths.
                frmBudget.splitcontainerBudget.SplitterDistance = CInt((intBudgetX * frmBudget.splitcontainerBudget.Width) / intBudgetX2)
            End If

            'Main form splitter
            If key.GetValue("MainSplitterLocation") <> Nothing Then
                intMainX = CInt(key.GetValue("MainSplitterLocation"))
                ' Restored by setting the panel width directly, without scaling, from the
                ' SplitPosition saved by subSaveMainFormInfo.
                mdiMain.panelMain.Width = intMainX
            End If

            'main form navigation splitter
            If key.GetValue("LeftNavSplitterLocation") <> Nothing And key.GetValue("LeftNavSplitContainerWidth") <> Nothing Then
                ' Here intLeftNavX2 holds the saved splitter distance and intLeftNavX the saved
                ' container width, so the formula below is distance times current width over saved
                ' width, as for the other splitters.
                intLeftNavX2 = CInt(key.GetValue("LeftNavSplitterLocation"))
                intLeftNavX = CInt(key.GetValue("LeftNavSplitContainerWidth"))

                mdiMain.splitcontainerLeftNav.SplitterDistance = CInt((intLeftNavX2 * mdiMain.splitcontainerLeftNav.Width) / intLeftNavX)
            End If

            'Main Form Recurring column widths
            If key.GetValue("MainRecurDescriptionWidth") <> Nothing And key.GetValue("MainRecurDateWidth") <> Nothing And _
                key.GetValue("MainRecurAmountWidth") <> Nothing Then

                ' All three widths are applied only when all three values exist, so a partial set
                ' leaves every column as it is.
                mdiMain.lstvwPayRecurring.Columns(0).Width = CInt(key.GetValue("MainRecurDescriptionWidth"))
                mdiMain.lstvwPayRecurring.Columns(1).Width = CInt(key.GetValue("MainRecurDateWidth"))
                mdiMain.lstvwPayRecurring.Columns(2).Width = CInt(key.GetValue("MainRecurAmountWidth"))
            End If

            'Bill Reminder time
            If key.GetValue("BillReminder") <> Nothing Then
                ' BillReminder was stored as a DWord, and CBool turns the number back into the
                ' checked state.
                mdiMain.systrayBillReminder.Checked = CBool(key.GetValue("BillReminder"))
            End If

            'Show pending automatic transactions
            If key.GetValue("ShowPendingAutoTransactions") <> Nothing Then
                ' This option was saved as the text "True" or "False", which CBool parses.
                mdiMain.mnuIncludeAutoTrans.Checked = CBool(key.GetValue("ShowPendingAutoTransactions"))
            End If

            'view type
            If key.GetValue("CheckRegisterView") <> Nothing Then
                ' The combo text is set first, and then the picker date is derived from the same
                ' stored view name.
                frmCheckRegister.cmbRegisterView.Text = CType(key.GetValue("CheckRegisterView"), String)

                Select Case key.GetValue("CheckRegisterView")
                    Case "1 Month"
                        ' The preset views ignore any stored date and count back from the current
                        ' time, so "3 Months" loaded today gives today minus three months.
                        frmCheckRegister.datetimeRegisterView.Value = DateAdd(DateInterval.Month, -1, Now)
                    Case "2 Months"
                        frmCheckRegister.datetimeRegisterView.Value = DateAdd(DateInterval.Month, -2, Now)
                    Case "3 Months"
                        frmCheckRegister.datetimeRegisterView.Value = DateAdd(DateInterval.Month, -3, Now)
                    Case "6 Months"
                        frmCheckRegister.datetimeRegisterView.Value = DateAdd(DateInterval.Month, -6, Now)
                    Case "Custom"
                        If key.GetValue("CheckRegisterStartDate") <> Nothing Then
                            ' The stored short-date text is parsed, formatted as a short date and
                            ' parsed again, so the picker gets a date without a time part.
                            frmCheckRegister.datetimeRegisterView.Value = CDate(FormatDateTime(CDate(key.GetValue("CheckRegisterStartDate")), DateFormat.ShortDate))
                        End If
                        ' Only the Custom view turns on the date picker and the update button; the
                        ' other cases leave their enabled state unchanged.
                        frmCheckRegister.datetimeRegisterView.Enabled = True
                        'special case, datepicker must not be null
                        frmCheckRegister.btnUpdateRegisterView.Enabled = True
                End Select
            End If

            'unreconciled option
            If key.GetValue("UnReconciledOnly") <> Nothing Then
                frmCheckRegister.chkUnreconciled.Checked = CBool(key.GetValue("UnReconciledOnly"))
            End If
        Catch ex As Exception
            ' Any failure above stops the remaining loads; the message is logged and the settings
            ' applied before it remain in place.
            subWriteErrorLog("Load Registry Info", ex.Message)
        End Try

        key.Close()
    End Sub

    ''' <summary>
    ''' Load and return the location of the zalledor data database.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function fcnLoadZalledorDataLocation() As String
        Try
            ' The Using block disposes the key on every exit, including the Returns inside it and
            ' the path through the Catch.
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

                ' bDevLocation chooses between two separate value names, so the two locations are
                ' stored independently and neither overwrites the other.
                If bDevLocation Then
                    If key.GetValue("ZalledorDataLocationDev") <> Nothing Then
                        Return CType(key.GetValue("ZalledorDataLocationDev"), String)
                    Else
                        ' Returns Nothing when the value is missing, the same result as when an
                        ' error is caught.
                        Return Nothing
                    End If
                Else
                    If key.GetValue("ZalledorDataLocation") <> Nothing Then
                        Return CType(key.GetValue("ZalledorDataLocation"), String)
                    Else
                        Return Nothing
                    End If
                End If
            End Using
        Catch ex As Exception
            subWriteErrorLog("Data Location", ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Saves the location of the zalledor data database.
    ''' </summary>
    ''' <remarks></remarks>
    Sub subSaveZalledorDataLocation()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

        If bDevLocation Then
            ' SetValue without a kind stores the string location as a registry string value.
            key.SetValue("ZalledorDataLocationDev", strZalledorDataLocation)
        Else
            key.SetValue("ZalledorDataLocation", strZalledorDataLocation)
        End If
        key.Close()
    End Sub

    ''' <summary>
    ''' Loads the registration information from the registry.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function fcnLoadZalledorRegistrationInformation() As String
        Try
            ' This opens HKEY_LOCAL_MACHINE with write access; if that fails, for example without
            ' enough rights, the Catch logs the error and the function returns Nothing.
            Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

            If key.GetValue("ZalledorReg") <> Nothing Then
                Return CType(key.GetValue("ZalledorReg"), String)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            subWriteErrorLog("Load registration Information", ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Save registration information to the registry.
    ''' </summary>
    ''' <param name="strZalledorRegData"></param>
    ''' <remarks></remarks>
    Sub subSaveZalledorRegistrationInformation(ByVal strZalledorRegData As String)
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

        ' Written to the machine-wide key, so it is read back by
        ' fcnLoadZalledorRegistrationInformation for every user of the machine.
        key.SetValue("ZalledorReg", strZalledorRegData)
        key.Close()
    End Sub

#End Region

#Region "Form Colors, (from MDI form)"

    ''' <summary>
    ''' Save the form color theme to the registry
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSaveBackColors()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

        ' Colours are stored as the text of their ARGB integer; opaque white, for example, gives
        ' ToArgb of -1, saved as "-1".
        key.SetValue("FormBackColor", clrBackColor.ToArgb.ToString, RegistryValueKind.String)
        key.SetValue("ListBackColor", clrBackColorList.ToArgb.ToString, RegistryValueKind.String)
        key.Close()
    End Sub

    ''' <summary>
    ''' loads the form colors
    ''' </summary>
    ''' <remarks></remarks>
    Sub subLoadFormColors()
        Try
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

            If key.GetValue("FormBackColor") <> Nothing Then
                ' CInt parses the stored ARGB text and FromArgb rebuilds the colour, so "-1"
                ' becomes opaque white again.
                clrBackColor = Color.FromArgb(CInt(key.GetValue("FormBackColor")))
            End If
            If key.GetValue("ListBackColor") <> Nothing Then
                clrBackColorList = Color.FromArgb(CInt(key.GetValue("ListBackColor")))
            End If
            key.Close()
        Catch ex As Exception
            subWriteErrorLog("Load Form Colors", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the form size and datagridview column widths
    ''' for the OFX import form.
    ''' </summary>
    ''' <remarks></remarks>
    Sub subSaveOFXImportFormInfo()
        Dim strColumns As String = ""

        ' As with the main form, nothing is saved unless the import form is in the Normal state.
        If frmOFXImport.WindowState = FormWindowState.Normal Then
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
            Dim i As Integer

            Try
                'main form information
                key.SetValue("OFXImportFormLocation", frmOFXImport.DesktopLocation.X & "," & frmOFXImport.DesktopLocation.Y, RegistryValueKind.String)
                key.SetValue("OFXImportFormSize", frmOFXImport.Size.Width & "," & frmOFXImport.Size.Height, RegistryValueKind.String)

                If frmOFXImport.grdFromTransactionFile.ColumnCount > 0 Then
                    ' Starts at 1, so the first column of the transaction-file grid is not saved
                    ' and keeps its designer width.
                    For i = 1 To frmOFXImport.grdFromTransactionFile.ColumnCount - 1
                        strColumns = strColumns & frmOFXImport.grdFromTransactionFile.Columns(i).Name & "," & frmOFXImport.grdFromTransactionFile.Columns(i).Width & ";"
                    Next
                    ' Drops the trailing ";" left by the loop, in the same format
                    ' subLoadOFXImportFormInfo splits.
                    strColumns = strColumns.Substring(0, strColumns.Length - 1)

                    key.SetValue("OFXImportFromFileColumns", strColumns, RegistryValueKind.String)
                End If

                strColumns = ""
                If frmOFXImport.grdFromSyreTec.ColumnCount > 0 Then
                    For i = 0 To frmOFXImport.grdFromSyreTec.ColumnCount - 1
                        strColumns = strColumns & frmOFXImport.grdFromSyreTec.Columns(i).Name & "," & frmOFXImport.grdFromSyreTec.Columns(i).Width & ";"
                    Next
                    strColumns = strColumns.Substring(0, strColumns.Length - 1)

                    key.SetValue("OFXImportFromSyreTecColumns", strColumns, RegistryValueKind.String)
                End If

                'Main Form splitter
                key.SetValue("OFXImportSplitterLocation", frmOFXImport.SplitContainer1.SplitterDistance.ToString, RegistryValueKind.String)
                ' The container width is saved alongside the distance so the load can rescale it
                ' to the form's width at that time.
                key.SetValue("OFXImportSplitContainerWidth", frmOFXImport.SplitContainer1.Width.ToString, RegistryValueKind.String)
            Catch ex As Exception
                subWriteErrorLog("Load OFX Registry Info", ex.Message)
            End Try
            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the form size and datagridview column widths
    ''' for the OFX import form.
    ''' </summary>
    ''' <remarks></remarks>
    Sub subLoadOFXImportFormInfo()
        Dim x, y As Integer
        ' Opened before the Try and closed after it, so the key is released even if one of the
        ' settings fails.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
        Dim strColumns() As String = {}
        Dim i As Integer
        Dim strSyreTecColumns() As String = {}
        Dim j As Integer
        Dim intSplitX, intSplitX2 As Integer

        Try
            'main form info
            If key.GetValue("OFXImportFormLocation") <> Nothing Then
                x = CInt(key.GetValue("OFXImportFormLocation").ToString.Split(CChar(",")).First)
                y = CInt(key.GetValue("OFXImportFormLocation").ToString.Split(CChar(",")).Last)
                frmOFXImport.DesktopLocation = New Point(x, y)
            End If
            If key.GetValue("OFXImportFormSize") <> Nothing Then
                x = CInt(key.GetValue("OFXImportFormSize").ToString.Split(CChar(",")).First)
                y = CInt(key.GetValue("OFXImportFormSize").ToString.Split(CChar(",")).Last)
                frmOFXImport.Size = New Point(x, y)
            End If

            'column widths from file
            strColumns = Split(key.GetValue("OFXImportFromFileColumns"), ";")
            ' A missing value splits into one empty entry, so the length check skips the loop.
            If strColumns.Length > 1 Then
                For i = 0 To strColumns.Length - 1
                    frmOFXImport.grdFromTransactionFile.Columns(strColumns(i).Split(CChar(",")).First).Width = CInt(strColumns(i).Split(CChar(",")).Last)
                Next
            End If

            'column widths from syretec
            If key.GetValue("OFXImportFromSyreTecColumns") <> Nothing Then
                ' Guarded by checking that the value exists, so a single-column list is applied
                ' here as well.
                strSyreTecColumns = Split(key.GetValue("OFXImportFromSyreTecColumns"), ";")
                For j = 0 To strSyreTecColumns.Length - 1
                    frmOFXImport.grdFromSyreTec.Columns(strSyreTecColumns(j).Split(CChar(",")).First).Width = CInt(strSyreTecColumns(j).Split(CChar(",")).Last)
                Next
            End If

            'imports form splitter
            If key.GetValue("OFXImportSplitterLocation") <> Nothing And key.GetValue("OFXImportSplitContainerWidth") <> Nothing Then
                intSplitX = CInt(key.GetValue("OFXImportSplitterLocation"))
                intSplitX2 = CInt(key.GetValue("OFXImportSplitContainerWidth"))

                ' Proportional scaling: a saved 250 in a 500-wide container becomes 350 at a
                ' current width of 700.
                frmOFXImport.SplitContainer1.SplitterDistance = CInt((intSplitX * frmOFXImport.SplitContainer1.Width) / intSplitX2)
            End If
        Catch ex As Exception
            subWriteErrorLog("Load Registry Info", ex.Message)
        End Try

        key.Close()
    End Sub

#End Region

#Region "Check register type colors"
    ''' <summary>
    ''' Save special type colors to the registry.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSaveTypeColors()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

        ' Stored in the same ARGB-text format as the form colours and read back with CInt and
        ' FromArgb in subLoadTypeColors.
        key.SetValue("RowUnreconciledColor", colorUnreconciled.ToArgb.ToString, RegistryValueKind.String)
        key.SetValue("RowReconciledColor", colorReconciled.ToArgb.ToString, RegistryValueKind.String)
        key.SetValue("RowPendingColor", colorPending.ToArgb.ToString, RegistryValueKind.String)
        key.SetValue("RowAutoPendingColor", colorAutoPending.ToArgb.ToString, RegistryValueKind.String)
        key.Close()
    End Sub

    ''' <summary>
    ''' Load special type colors from the registry.
    ''' </summary>
    ''' <remarks></remarks>
    Sub subLoadTypeColors()
        Try
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)

            If key.GetValue("RowUnreconciledColor") <> Nothing Then
                ' Each colour is loaded on its own, so a missing value leaves only that colour
                ' unchanged.
                colorUnreconciled = Color.FromArgb(CInt(key.GetValue("RowUnreconciledColor")))
            End If
            If key.GetValue("RowReconciledColor") <> Nothing Then
                colorReconciled = Color.FromArgb(CInt(key.GetValue("RowReconciledColor")))
            End If
            If key.GetValue("RowPendingColor") <> Nothing Then
                colorPending = Color.FromArgb(CInt(key.GetValue("RowPendingColor")))
            End If
            If key.GetValue("RowAutoPendingColor") <> Nothing Then
                colorAutoPending = Color.FromArgb(CInt(key.GetValue("RowAutoPendingColor")))
            End If
            key.Close()
        Catch ex As Exception
            subWriteErrorLog("Load Type Colors", ex.Message)
        End Try
    End Sub

#End Region

#Region "Budget, Spending"

    ''' <summary>
    ''' Save split form location and grid column widths.
    ''' </summary>
    ''' <param name="frm">The form to get a window for</param>
    ''' <param name="strFormKey">The form name in the registry</param>
    ''' <param name="grd">The datagridview to get column widths for</param>
    ''' <param name="strGridKey">The gridname in the registry</param>
    ''' <remarks></remarks>
    Sub subSaveFormAndGridInfo(ByVal frm As Form, ByVal strFormKey As String, ByVal grd As DataGridView, ByVal strGridKey As String)
        Dim strColumns As String = ""

        ' Writes nothing unless frm is in the Normal state, so sizes and widths from a maximised
        ' or minimised window are not kept.
        If frm.WindowState = FormWindowState.Normal Then
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
            Dim i As Integer

            ' Only the size is stored under strFormKey, not the location; subLoadFormAndGridInfo
            ' reads it back by the same key name.
            key.SetValue(strFormKey, frm.Size.Width & "," & frm.Size.Height, RegistryValueKind.String)

            If grd.ColumnCount > 0 Then
                For i = 0 To grd.ColumnCount - 1
                    strColumns = strColumns & grd.Columns(i).Name & "," & grd.Columns(i).Width & ";"
                Next
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue(strGridKey, strColumns, RegistryValueKind.String)
            End If

            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' Load split form location and grid column widths.
    ''' </summary>
    ''' <param name="frm">The form to get a window for</param>
    ''' <param name="strFormKey">The form name in the registry</param>
    ''' <param name="grd">The datagridview to get column widths for</param>
    ''' <param name="strGridKey">The gridname in the registry</param>
    ''' <remarks></remarks>
    Sub subLoadFormAndGridInfo(ByVal frm As Form, ByVal strFormKey As String, ByVal grd As DataGridView, ByVal strGridKey As String)
        Dim x, y As Integer
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
        Dim strColumns() As String = {}
        Dim i As Integer

        ' The "Width,Height" string is split on the comma; "800,600" gives a size of 800 by 600.
        If key.GetValue(strFormKey) <> Nothing Then
            x = CInt(key.GetValue(strFormKey).ToString.Split(CChar(",")).First)
            y = CInt(key.GetValue(strFormKey).ToString.Split(CChar(",")).Last)
            frm.Size = New Point(x, y)
        End If

        ' Reads the grid list under the caller's strGridKey; a missing value splits into one empty
        ' entry and is skipped by the length check.
        strColumns = Split(key.GetValue(strGridKey), ";")
        If strColumns.Length > 1 Then
            For i = 0 To strColumns.Length - 1
                ' Each column is applied inside its own Try, so a stored name no longer in the
                ' grid skips only that column and the rest are still applied.
                Try
                    grd.Columns(strColumns(i).Split(CChar(",")).First).Width = CInt(strColumns(i).Split(CChar(",")).Last)
                Catch ex As Exception

                End Try
            Next
        End If
        key.Close()
    End Sub

#End Region

#Region "Taxes"

    ''' <summary>
    ''' save information for the grid on taxes
    ''' </summary>
    ''' <param name="grd">datagridview to get colum info from</param>
    ''' <remarks></remarks>
    Sub subSaveTaxGridInfo(ByVal frm As Form, ByVal grd As DataGridView)
        Dim strColumns As String = ""

        ' frm is used only for this window-state check; the form size itself is not saved here.
        If frm.WindowState = FormWindowState.Normal Then
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
            Dim i As Integer

            If grd.ColumnCount > 0 Then
                For i = 0 To grd.ColumnCount - 1
                    strColumns = strColumns & grd.Columns(i).Name & "," & grd.Columns(i).Width & ";"
                Next
                strColumns = strColumns.Substring(0, strColumns.Length - 1)

                key.SetValue("TaxItemsColumns", strColumns, RegistryValueKind.String)
            End If

            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads back the "TaxItemsColumns" list written by subSaveTaxGridInfo and applies each width
    ''' by column name.
    ''' </summary>
    Sub subLoadTaxGridInfo(ByVal grd As DataGridView)
        Dim key As RegistryKey
        Dim strColumns() As String = {}
        Dim i As Integer

        Try
            ' The key is opened inside the Try, so a failed open leaves key as Nothing when the
            ' Catch runs.
            key = Registry.CurrentUser.CreateSubKey("Software\SolroVik\SyreTec", RegistryKeyPermissionCheck.ReadWriteSubTree)
            strColumns = Split(key.GetValue("TaxItemsColumns"), ";")
            If strColumns.Length > 1 Then
                For i = 0 To strColumns.Length - 1
                    grd.Columns(strColumns(i).Split(CChar(",")).First).Width = CInt(strColumns(i).Split(CChar(",")).Last)
                Next
            End If
            key.Close()
        Catch ex As Exception
            ' Closes the key on the error path only when the open succeeded; an unknown column
            ' name also ends up here and stops the remaining widths.
            If key IsNot Nothing Then key.Close()
            subWriteErrorLog("Load tax grid information", ex.Message)
        End Try
    End Sub
#End Region

End Module
