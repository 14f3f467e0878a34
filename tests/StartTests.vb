''' <summary>
''' Each test passes its body to Run, which executes it on the single form thread after clearing
''' queued answers and Messages, and rethrows any failure to the runner.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartCreatesTheDatabaseAndShowsTheAccountSummary()
        Run(Sub()
                FirstStart()
                Assert.True(IO.File.Exists(IO.Path.Combine(strDataFolder, "SyreTec.zalledor")))
                Assert.Contains(Forms.frmAccounts, Forms.mdiMain.MdiChildren)
                Assert.False(Forms.frmSplashScreen.Visible)
                Assert.Equal("Evaluation period: 30 days remaining.", strEvaluationShown)
                ' Run's handler also records message-loop exceptions in Messages, so this fails on
                ' those too.
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub LaterStartRefusesAWrongPasswordAndAsksAgain()
        Run(Sub()
                FirstStart("right")
                Restart("wrong", "right")
                Assert.Equal({"Not a valid password."}, Messages)
                Assert.Equal(ConnectionState.Open, connZalledor.State)
                Assert.Contains(Forms.frmAccounts, Forms.mdiMain.MdiChildren)
            End Sub)
    End Sub
End Class
