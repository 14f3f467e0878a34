''' <summary>Colours and window layout kept across starts, and the Help menu.</summary>
Public Class OptionTests
    <Fact>
    Public Sub ColoursAndTheWindowSizeAreKeptForTheNextStart()
        Run(Sub()
                FirstStart()
                Answer("frmFormColors", Sub(formAnswer)
                                            ' The colour is set on the panel the dialog saves
                                            ' from. The main window takes it at once, and
                                            ' comparing ARGB values makes named and unnamed
                                            ' colours compare equal.
                                            CType(formAnswer, frmFormColors).panelForm.BackColor = Color.Khaki
                                            CType(formAnswer, frmFormColors).btnSave.PerformClick()
                                        End Sub)
                Forms.mdiMain.SetFormColorToolStripMenuItem.PerformClick()
                Answer("frmColors", Sub(formAnswer)
                                        ' Row 1 of the colour grid is the colour that ends up in
                                        ' colorUnreconciled, as the check after the restart shows.
                                        CType(formAnswer, frmColors).grdColorSet.Rows(1).DefaultCellStyle.BackColor = Color.Orange
                                        CType(formAnswer, frmColors).btnSave.PerformClick()
                                    End Sub)
                Forms.mdiMain.mnuSetColors.PerformClick()
                Assert.Equal(Color.Khaki.ToArgb, Forms.mdiMain.BackColor.ToArgb)
                Forms.mdiMain.Size = New Size(900, 650)
                ' Both globals are overwritten with white before the restart, so matching values
                ' afterwards can only have come from saved settings.
                clrBackColor = Color.White
                colorUnreconciled = Color.White
                Restart("secret")
                Assert.Equal({Color.Khaki.ToArgb, Color.Orange.ToArgb}, {clrBackColor.ToArgb, colorUnreconciled.ToArgb})
                ' A form opened after the restart also takes the saved back colour, not just the
                ' main window.
                Assert.Equal(Color.Khaki.ToArgb, Forms.frmAccounts.BackColor.ToArgb)
                Assert.Equal(New Size(900, 650), Forms.mdiMain.Size)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheAboutBoxAndTheEvaluation()
        Run(Sub()
                FirstStart()
                Dim strAbout As String = ""
                Answer("frmAbout", Sub(formAnswer)
                                       strAbout = CType(formAnswer, frmAbout).lblProductName.Text & " " & CType(formAnswer, frmAbout).lblVersion.Text
                                       CType(formAnswer, frmAbout).btnOK.PerformClick()
                                   End Sub)
                Forms.mdiMain.mnuitemAbout.PerformClick()
                ' The about box text is the product name and version from the assembly
                ' information, joined by " Version ".
                Assert.Equal(Global.SyreTec.My.MyProject.Application.Info.ProductName & " Version " & Global.SyreTec.My.MyProject.Application.Info.Version.ToString, strAbout)
                Dim strEvaluation As String = ""
                Answer("frmRegister", Sub(formAnswer)
                                          strEvaluation = CType(formAnswer, frmRegister).lblEval.Text
                                          CType(formAnswer, frmRegister).btnContinue.PerformClick()
                                      End Sub)
                Forms.mdiMain.mnuitemRegister.PerformClick()
                ' A first start shows the full 30 days remaining.
                Assert.Equal("Evaluation period: 30 days remaining.", strEvaluation)
            End Sub)
    End Sub
End Class
