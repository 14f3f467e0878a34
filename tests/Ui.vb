Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread, where the program's forms live, and answers the modal dialogs the
''' program opens while a job runs: the first queued answer for the form's Name ("MessageBox" for a
''' message box), else a message box gets its first button. Message box texts are kept in Messages.
''' </summary>
Public Module Ui
    Private ReadOnly queueWork As New BlockingCollection(Of Action)
    Private threadUi As Thread
    Private timerAnswer As System.Windows.Forms.Timer
    Private ReadOnly lstAnswers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly setAnswered As New HashSet(Of Form)
    Private ReadOnly setSeen As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub Run(ByVal actionTest As Action)
        If threadUi Is Nothing Then
            threadUi = New Thread(Sub()
                                      For Each actionEach As Action In queueWork.GetConsumingEnumerable()
                                          actionEach()
                                      Next
                                  End Sub)
            threadUi.SetApartmentState(ApartmentState.STA)
            threadUi.IsBackground = True
            threadUi.Start()
            ' The forms are closed on their own thread at the end, not by Mono's finalizers.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Run(AddressOf Quit)
        End If
        Dim exFailure As ExceptionDispatchInfo = Nothing
        Using eventDone As New ManualResetEventSlim
            queueWork.Add(Sub()
                              Try
                                  If timerAnswer Is Nothing Then
                                      ' An exception on the message loop is kept as a message, where a test sees it.
                                      AddHandler Application.ThreadException, Sub(sender, e)
                                                                                   Messages.Add(e.Exception.ToString)
                                                                                   Console.WriteLine(e.Exception.ToString)
                                                                               End Sub
                                      timerAnswer = New System.Windows.Forms.Timer With {.Interval = 30}
                                      AddHandler timerAnswer.Tick, AddressOf subAnswer
                                      timerAnswer.Start()
                                  End If
                                  lstAnswers.Clear()
                                  Messages.Clear()
                                  actionTest()
                              Catch ex As Exception
                                  exFailure = ExceptionDispatchInfo.Capture(ex)
                              End Try
                              eventDone.Set()
                          End Sub)
            eventDone.Wait()
        End Using
        If exFailure IsNot Nothing Then exFailure.Throw()
    End Sub

    ''' <summary>Queues what to do with the next dialog of that Name.</summary>
    Public Sub Answer(ByVal strFormName As String, ByVal actionAnswer As Action(Of Form))
        lstAnswers.Add(New KeyValuePair(Of String, Action(Of Form))(strFormName, actionAnswer))
    End Sub

    ''' <summary>Answers the next message box with the button of that caption.</summary>
    Public Sub AnswerMessage(ByVal strButton As String)
        Answer("MessageBox", Sub(formMessage) fcnButton(formMessage, strButton).PerformClick())
    End Sub

    Private Function fcnButton(ByVal formMessage As Form, ByVal strButton As String) As Button
        Return formMessage.Controls.OfType(Of Button).First(Function(buttonEach) buttonEach.Text.Replace("&", "") = strButton OrElse strButton = "")
    End Function

    Private Sub subAnswer(ByVal sender As Object, ByVal e As EventArgs)
        setAnswered.RemoveWhere(Function(formEach) formEach.IsDisposed OrElse Not formEach.Visible)
        setSeen.RemoveWhere(Function(formEach) formEach.IsDisposed OrElse Not formEach.Visible)
        For Each formOpen As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not formOpen.Visible OrElse Not formOpen.Modal OrElse setAnswered.Contains(formOpen) Then Continue For
            ' A dialog is answered from the tick after the one that first saw it, inside its own loop.
            If setSeen.Add(formOpen) Then Continue For
            Dim bMessage As Boolean = formOpen.GetType.Name = "MessageBoxForm"
            Dim strName As String = If(bMessage, "MessageBox", If(formOpen.Name = "", formOpen.GetType.Name, formOpen.Name))
            Dim iAnswer As Integer = lstAnswers.FindIndex(Function(pairEach) pairEach.Key = strName)
            If bMessage Then
                Messages.Add(formOpen.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(formOpen).ToString)
            End If
            If iAnswer < 0 AndAlso Not bMessage Then Continue For
            Dim actionAnswer As Action(Of Form) = If(iAnswer < 0, Sub(formMessage) fcnButton(formMessage, "").PerformClick(), lstAnswers(iAnswer).Value)
            If iAnswer >= 0 Then lstAnswers.RemoveAt(iAnswer)
            setAnswered.Add(formOpen)
            ' An answer that fails is kept as a message and closes its dialog, so the test goes on to fail.
            formOpen.BeginInvoke(Sub()
                                     Try
                                         actionAnswer(formOpen)
                                     Catch ex As Exception
                                         Messages.Add(ex.ToString)
                                         formOpen.Close()
                                         formOpen.Dispose()
                                     End Try
                                 End Sub)
        Next
    End Sub
End Module
