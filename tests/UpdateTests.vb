''' <summary>
''' Tests DownloaderForm's update check for three installed versions and for an unreachable service,
''' each inside OnOwnThread. CheckUpdates shows the form and pumps messages until the form either
''' raises RunAVLRequested or replaces "- - -" in its version label. It fails if either of these
''' happened off the form's thread. The asserts expect 08.11.14 as the newest version. From 08.09.26
''' that version is optional and Continue stays enabled. From 08.01.01 it is compulsory, with the
''' warning shown and Continue disabled. At 08.11.14 the browser is requested at once.
''' </summary>
Public Class UpdateTests

    ''' <summary>
    ''' RunRequested is ByRef so the caller gets both the form and whether the browser was
    ''' requested.
    ''' </summary>
    Private Shared Function CheckUpdates(ByVal Version As String, ByRef RunRequested As Boolean) As DownloaderForm
        Dim Downloader As New DownloaderForm(Version)
        Dim Requested As Boolean = False
        Dim OffFormThread As Boolean = False
        AddHandler Downloader.RunAVLRequested, Sub()
                                                   Requested = True
                                                   ' InvokeRequired is True when the event is raised
                                                   ' off the thread that created the form.
                                                   OffFormThread = OffFormThread OrElse Downloader.InvokeRequired
                                               End Sub
        ' Watching the label catches a worker thread that writes the result straight into the
        ' form.
        AddHandler Downloader.lblVersionNumber.TextChanged, Sub() OffFormThread = OffFormThread OrElse Downloader.InvokeRequired
        Downloader.Show()
        ' WaitFor pumps messages for up to 20 seconds, which lets results posted back to the
        ' form's thread arrive.
        WaitFor(Function() Requested OrElse Downloader.lblVersionNumber.Text <> "- - -")
        Assert.False(OffFormThread, "the result of the check reached the form off its own thread")
        RunRequested = Requested
        Return Downloader
    End Function

    <Fact>
    Public Sub OptionalUpdate_IsShownAndContinueOpensTheBrowser()
        OnOwnThread(Sub()
                        Dim RunRequested As Boolean
                        Dim Downloader As DownloaderForm = CheckUpdates("08.09.26", RunRequested)
                        Assert.False(RunRequested)
                        Assert.Equal("08.11.14", Downloader.lblVersionNumber.Text)
                        ' The date reads day/month/year because OnOwnThread gives the thread the
                        ' en-GB culture.
                        Assert.Equal("14/11/2008", Downloader.lblSubmissionDate.Text)
                        Assert.Equal("Faster vessel search", Downloader.lblTitle.Text)
                        Assert.Equal("No", Downloader.lblCompulsory.Text)
                        Assert.False(Downloader.pnlWarning.Visible)
                        Assert.True(Downloader.btnContinue.Enabled)

                        ' Continue is expected to hide the form and open a single browser form on
                        ' this same thread.
                        Downloader.btnContinue.PerformClick()
                        Assert.False(Downloader.Visible)
                        Assert.Single(Application.OpenForms.OfType(Of AVLBrowserMainForm)())
                    End Sub)
    End Sub

    <Fact>
    Public Sub CompulsoryUpdate_DisablesContinue()
        OnOwnThread(Sub()
                        Dim RunRequested As Boolean
                        Dim Downloader As DownloaderForm = CheckUpdates("08.01.01", RunRequested)
                        Assert.False(RunRequested)
                        Assert.Equal("08.11.14", Downloader.lblVersionNumber.Text)
                        Assert.Equal("Yes", Downloader.lblCompulsory.Text)
                        Assert.True(Downloader.pnlWarning.Visible)
                        Assert.False(Downloader.btnContinue.Enabled)
                        Assert.True(Downloader.btnDownload.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub NewestVersion_RequestsTheBrowser()
        OnOwnThread(Sub()
                        Dim RunRequested As Boolean
                        Dim Downloader As DownloaderForm = CheckUpdates("08.11.14", RunRequested)
                        Assert.True(RunRequested)
                        ' The label keeps "- - -" because no update was shown.
                        Assert.Equal("- - -", Downloader.lblVersionNumber.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub UnreachableService_ShowsTheErrorOnTheFormThreadThenRequestsTheBrowser()
        OnOwnThread(Sub()
                        Dim Downloader As New DownloaderForm("08.09.26")
                        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                        ' Reflection reaches the private m_DAL field and its m_Service field. The
                        ' Url is then set late-bound, because GetValue returns Object.
                        Dim DAL As Object = GetType(DownloaderForm).GetField("m_DAL", Flags).GetValue(Downloader)
                        ' A port where nothing listens, as when the connection is down.
                        GetType(DataAccessLayer).GetField("m_Service", Flags).GetValue(DAL).Url = "http://127.0.0.1:1/AVLWebService.asmx"
                        Dim Requested As Boolean = False
                        AddHandler Downloader.RunAVLRequested, Sub() Requested = True
                        ' The single OK answer closes the one error box. Answering also fails if
                        ' that box was shown off this thread. Pumping inside the action lets the
                        ' form request the browser after the error.
                        Assert.Single(Answering(DialogResult.OK, Sub()
                                                                     Downloader.Show()
                                                                     WaitFor(Function() Requested)
                                                                 End Sub))
                    End Sub)
    End Sub

End Class
