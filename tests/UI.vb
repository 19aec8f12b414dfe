Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs form tests as the program runs them: on a thread of their own, answering message boxes as a user would.
''' </summary>
Friend Module UI

    ''' <summary>
    ''' Runs Body on a new thread with its own message queue and rethrows what it threw.
    ''' </summary>
    Public Sub OnOwnThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim Worker As New Thread(Sub()
                                     Try
                                         Body()
                                     Catch ex As Exception
                                         Failure = ex
                                     Finally
                                         For Each Open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                             Open.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        Worker.SetApartmentState(ApartmentState.STA)
        ' As Sub Main sets it for the program's own thread.
        Worker.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Worker.Start()
        Worker.Join()
        If Not Failure Is Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Runs Action while a timer hands each open form of type T to OnForm, as a user would see it.
    ''' </summary>
    Public Sub Handling(Of T As Form)(ByVal OnForm As Action(Of T), ByVal Action As Action)
        Dim Tick As New System.Windows.Forms.Timer()
        Tick.Interval = 100
        AddHandler Tick.Tick, Sub()
                                  For Each Open As T In Application.OpenForms.OfType(Of T)().ToArray()
                                      OnForm(Open)
                                  Next
                              End Sub
        Tick.Start()
        Try
            Action()
        Finally
            Tick.Stop()
            Tick.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Answers each message box that Action opens with Answer; returns their captions. Fails when a
    ''' box was shown off the thread that runs Action, where Mono leaves it unpainted. Mono may run the
    ''' timer on that other thread's message loop, so the thread of the tick counts as well.
    ''' </summary>
    Public Function Answering(ByVal Answer As DialogResult, ByVal Action As Action) As List(Of String)
        Dim Captions As New List(Of String)
        Dim ActionThread As Thread = Thread.CurrentThread
        Dim BoxOffThread As Boolean = False
        Handling(Of Form)(Sub(Box)
                              If Box.GetType().Name = "MessageBoxForm" AndAlso Box.DialogResult = DialogResult.None Then
                                  Captions.Add(Box.Text)
                                  BoxOffThread = BoxOffThread OrElse Box.InvokeRequired OrElse Thread.CurrentThread IsNot ActionThread
                                  Box.DialogResult = Answer
                              End If
                          End Sub, Action)
        Assert.False(BoxOffThread, "a message box was shown off the form's thread")
        Return Captions
    End Function

    ''' <summary>
    ''' Pumps messages until Condition holds, and fails when it does not within 20 seconds.
    ''' </summary>
    Public Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Deadline As Date = Date.Now.AddSeconds(20)
        While Not Condition() AndAlso Date.Now < Deadline
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(Condition(), "condition not met in time")
    End Sub

    ''' <summary>
    ''' The browser window shown with its terms accepted, signed in as UserName when one is given.
    ''' </summary>
    Public Function OpenBrowser(Optional ByVal UserName As String = Nothing, Optional ByVal Password As String = Nothing) As AVLBrowserMainForm
        Dim Browser As New AVLBrowserMainForm()
        Browser.Show()
        Application.DoEvents()
        Panel(Of Panels.DisclaimerPanel)(Browser).btnAccept.PerformClick()
        If Not UserName Is Nothing Then
            Dim Login As Panels.AVLLoginPanel = Panel(Of Panels.AVLLoginPanel)(Browser)
            Login.txtUserName.Text = UserName
            Login.txtPassword.Text = Password
            Login.btnLogin.PerformClick()
        End If
        Application.DoEvents()
        Return Browser
    End Function

    Public Function Panel(Of T As Control)(ByVal Browser As AVLBrowserMainForm) As T
        Return Browser.pnlPanelsLoader.Controls.OfType(Of T)().Single()
    End Function

End Module
