Public Class UpdateTests

    Private Shared Function CheckUpdates(ByVal Version As String, ByRef RunRequested As Boolean) As DownloaderForm
        Dim Downloader As New DownloaderForm(Version)
        Dim Requested As Boolean = False
        AddHandler Downloader.RunAVLRequested, Sub() Requested = True
        Downloader.Show()
        WaitFor(Function() Requested OrElse Downloader.lblVersionNumber.Text <> "- - -")
        ' BeginUpdate sets the warning after the labels, on its own thread.
        Threading.Thread.Sleep(500)
        Application.DoEvents()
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
                        Assert.Equal("14/11/2008", Downloader.lblSubmissionDate.Text)
                        Assert.Equal("Faster vessel search", Downloader.lblTitle.Text)
                        Assert.Equal("No", Downloader.lblCompulsory.Text)
                        Assert.False(Downloader.pnlWarning.Visible)
                        Assert.True(Downloader.btnContinue.Enabled)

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
                        Assert.Equal("- - -", Downloader.lblVersionNumber.Text)
                    End Sub)
    End Sub

End Class
