''' <summary>
''' Starts and ends the program as its user does, through mdiMain's own load, in a scratch data
''' folder, with the dialogs of a first or a later start answered.
''' </summary>
Public Module App
    Public ReadOnly strDataFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "SyreTecTests", "Data")
    ''' <summary>What the evaluation dialog of the last start showed.</summary>
    Public strEvaluationShown As String

    Friend ReadOnly Property Forms As Global.SyreTec.My.MyProject.MyForms
        Get
            Return Global.SyreTec.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>A first start: no data folder saved, the folder and password given, the evaluation continued.</summary>
    Public Sub FirstStart(Optional ByVal strPassword As String = "secret")
        Quit()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\SolroVik", False)
        If IO.Directory.Exists(strDataFolder) Then IO.Directory.Delete(strDataFolder, True)
        Answer("frmSetZalledorDataLocation", Sub(formAnswer)
                                                 CType(formAnswer, frmSetZalledorDataLocation).txtDataDirectory.Text = strDataFolder
                                                 CType(formAnswer, frmSetZalledorDataLocation).btnSaveLocation.PerformClick()
                                             End Sub)
        AnswerSetPassword(strPassword)
        strEvaluationShown = Nothing
        Answer("frmRegister", Sub(formAnswer)
                                  strEvaluationShown = CType(formAnswer, frmRegister).lblEval.Text
                                  CType(formAnswer, frmRegister).btnContinue.PerformClick()
                              End Sub)
        Forms.mdiMain.Show()
    End Sub

    ''' <summary>Answers the next Set Password dialog with this password, typed twice.</summary>
    Public Sub AnswerSetPassword(ByVal strPassword As String)
        Answer("frmSetPassword", Sub(formAnswer)
                                     CType(formAnswer, frmSetPassword).txtPassword.Text = strPassword
                                     CType(formAnswer, frmSetPassword).txtPassword2.Text = strPassword
                                     CType(formAnswer, frmSetPassword).btnSet.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>Answers the next password prompt.</summary>
    Public Sub AnswerPassword(ByVal strPassword As String)
        Answer("frmPassword", Sub(formAnswer)
                                  CType(formAnswer, frmPassword).txtPassword.Text = strPassword
                                  CType(formAnswer, frmPassword).btnOK.PerformClick()
                              End Sub)
    End Sub

    ''' <summary>A later start, the password prompt answered with these passwords in turn.</summary>
    Public Sub Restart(ByVal ParamArray strPasswords() As String)
        Quit()
        For Each strPassword As String In strPasswords
            AnswerPassword(strPassword)
        Next
        Answer("frmRegister", Sub(formAnswer) CType(formAnswer, frmRegister).btnContinue.PerformClick())
        Forms.mdiMain.Show()
    End Sub

    Public Sub Quit()
        If Forms.mdiMain.IsHandleCreated Then Forms.mdiMain.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>Creates an account through frmManageAccount, as Accounts > New Account does.</summary>
    Public Sub CreateAccount(ByVal strName As String, Optional ByVal strType As String = "Checking", Optional ByVal strBeginningBalance As String = "0", Optional ByVal strNextCheck As String = "")
        Answer("frmManageAccount", Sub(formAnswer)
                                       Dim formAccount As frmManageAccount = CType(formAnswer, frmManageAccount)
                                       formAccount.txtAcctName.Text = strName
                                       formAccount.cmbAcctType.Text = strType
                                       formAccount.txtBeginningBalance.Text = strBeginningBalance
                                       formAccount.txtNextCheckNumber.Text = strNextCheck
                                       formAccount.chkInBudget.Checked = True
                                       formAccount.chkInTaxes.Checked = True
                                       formAccount.btnUpdateAccount.PerformClick()
                                   End Sub)
        Forms.mdiMain.mnuNewAccount.PerformClick()
    End Sub

    ''' <summary>Makes the named account the current one, as the account box does.</summary>
    Public Sub ChooseAccount(ByVal strName As String)
        Forms.mdiMain.cmbCurrentAccount.SelectedIndex = Forms.mdiMain.cmbCurrentAccount.FindStringExact(strName)
        Application.DoEvents()
    End Sub
End Module

''' <summary>Raises a grid's cell events, as a click on that cell does.</summary>
Public Module Grid
    Public Function RowIndex(ByVal grd As DataGridView, ByVal strColumn As String, ByVal strValue As String) As Integer
        Return grd.Rows.Cast(Of DataGridViewRow).First(Function(rowEach) CStr(rowEach.Cells(strColumn).Value) = strValue).Index
    End Function

    Public Sub ClickContent(ByVal grd As DataGridView, ByVal strColumn As String, ByVal iRow As Integer)
        Raise(grd, "OnCellContentClick", New DataGridViewCellEventArgs(grd.Columns(strColumn).Index, iRow))
    End Sub

    Public Sub ClickCell(ByVal grd As DataGridView, ByVal strColumn As String, ByVal iRow As Integer)
        Raise(grd, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(grd.Columns(strColumn).Index, iRow, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
    End Sub

    Private Sub Raise(ByVal grd As DataGridView, ByVal strMethod As String, ByVal e As EventArgs)
        GetType(DataGridView).GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {e})
        Application.DoEvents()
    End Sub
End Module
