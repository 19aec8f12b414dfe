Imports System.IO

''' <summary>
''' The tests drive AVLBrowserMainForm by pressing its buttons and checking which panels, labels and
''' buttons are visible or enabled. The accounts and vessel names they expect come from the data the
''' service reads, so changing that data changes the expected results.
''' </summary>
Public Class BrowserTests

    <Fact>
    Public Sub Disclaimer_KeepsNavigationDisabledUntilAccepted()
        OnOwnThread(Sub()
                        Dim Browser As New AVLBrowserMainForm()
                        Browser.Show()
                        Dim Disclaimer As Panels.DisclaimerPanel = Panel(Of Panels.DisclaimerPanel)(Browser)
                        Assert.True(Disclaimer.Visible)
                        ' Until the terms are accepted, the navigation panel is disabled, so no
                        ' other panel can be reached.
                        Assert.False(Browser.pnlNavigation.Enabled)
                        Assert.Contains("no warranty", Disclaimer.Disclaimer.rtfDisclaimer.Text)
                        ' The disclaimer shown in the panel must equal a freshly built
                        ' DisclaimerForm's text, so the panel shows the form's own text unchanged.
                        Assert.Equal(New DisclaimerForm().rtfDisclaimer.Text, Disclaimer.Disclaimer.rtfDisclaimer.Text)

                        Disclaimer.btnAccept.PerformClick()
                        Assert.False(Disclaimer.Visible)
                        Assert.True(Browser.pnlNavigation.Enabled)
                        Assert.True(Panel(Of Panels.AVLLoginPanel)(Browser).Visible)

                        ' LinkLabel has no PerformClick, so its protected OnLinkClicked is invoked
                        ' by reflection with the first link, which raises LinkClicked as a real
                        ' click would. The disclaimer must then come back and disable navigation
                        ' again.
                        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                            .Invoke(Browser.lnkDisclaimer, New Object() {New LinkLabelLinkClickedEventArgs(Browser.lnkDisclaimer.Links(0))})
                        Assert.True(Disclaimer.Visible)
                        Assert.False(Browser.pnlNavigation.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Login_ShowsTheUserAndOpensTheSearch()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        ' The expected header joins the user name, the country in angle brackets
                        ' and the user type followed by mode.
                        Assert.Equal("[alpha <Spain>, Editor mode]", Browser.lblAuthUser.Text)
                        Assert.True(Browser.lblAuthUser.Visible)
                        Assert.True(Browser.btnLogout.Enabled)
                        Assert.True(Browser.btnReports.Enabled)
                        Assert.True(Panel(Of Panels.AVLVesselSearchPanel)(Browser).Visible)
                        Assert.False(Panel(Of Panels.AVLLoginPanel)(Browser).Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Login_GuestAndWrongPassword()
        OnOwnThread(Sub()
                        ' A guest login shows only [Guest], with no name or country. The form is
                        ' disposed before the next case so it does not linger.
                        Dim Guest As AVLBrowserMainForm = OpenBrowser("guest", "guest")
                        Assert.Equal("[Guest]", Guest.lblAuthUser.Text)
                        Guest.Dispose()

                        Dim Captions As List(Of String) = Nothing
                        Dim Browser As AVLBrowserMainForm = Nothing
                        ' Answering returns one entry per message box shown during the action. A
                        ' wrong password must show exactly one, titled Login as AVLLoginPanel
                        ' titles its refusal, and leave the user signed out.
                        Captions = Answering(DialogResult.OK, Sub() Browser = OpenBrowser("alpha", "wrong"))
                        Assert.Equal(New String() {"Login"}, Captions.ToArray())
                        Assert.True(Panel(Of Panels.AVLLoginPanel)(Browser).Visible)
                        Assert.False(Panel(Of Panels.AVLVesselSearchPanel)(Browser).Visible)
                        Assert.False(Browser.lblAuthUser.Visible)
                        Assert.False(Browser.btnLogout.Enabled)
                    End Sub)
    End Sub

    ''' <summary>
    ''' Search sets both the name and flag country boxes on every call, so values from an earlier
    ''' search never carry over, and the radio call sign box is left as it is.
    ''' </summary>
    Private Shared Function Search(ByVal Browser As AVLBrowserMainForm, ByVal VesselName As String, ByVal FlagCountry As String) As Panels.AVLVesselsGridPanel
        Dim Criteria As Panels.AVLVesselSearchPanel = Panel(Of Panels.AVLVesselSearchPanel)(Browser)
        Criteria.txtVesselName.Text = VesselName
        Criteria.txtFlagCountry.Text = FlagCountry
        Criteria.btnSearch.PerformClick()
        Return Panel(Of Panels.AVLVesselsGridPanel)(Browser)
    End Function

    Private Shared Function Names(ByVal Results As Panels.AVLVesselsGridPanel) As String()
        ' Names reads the grid's bound table rather than its cells, so the order checked is the
        ' table's row order.
        Return CType(Results.grdVessels.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(Row) CStr(Row("VesselName"))).ToArray()
    End Function

    <Fact>
    Public Sub Search_ListsTheMatchingVesselsAndRefineGoesBack()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        Dim Results As Panels.AVLVesselsGridPanel = Search(Browser, "mar", "ITA")
                        Assert.True(Results.Visible)
                        ' mar matches MARE NOSTRUM and STELLA MARIS because DataTable comparisons
                        ' ignore case unless CaseSensitive is set.
                        Assert.Equal(New String() {"MARE NOSTRUM", "STELLA MARIS"}, Names(Results))
                        Assert.Equal("Criteria: Vessel name contains mar; Flag country ITA", Results.lblCriteria.Text)
                        Assert.Equal("2 vessel(s) found", Results.lblCount.Text)

                        Results.btnRefine.PerformClick()
                        Assert.True(Panel(Of Panels.AVLVesselSearchPanel)(Browser).Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Search_QuotesValuesAndWithoutCriteriaListsAll()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        ' The apostrophe in l'alb must reach the filter doubled and still match
                        ' L'ALBATROS. A value made of quotes and OR must be taken as literal text
                        ' and match no vessel.
                        Assert.Equal(New String() {"L'ALBATROS"}, Names(Search(Browser, "l'alb", "")))
                        ' The search panel has to be shown again before the next Search call,
                        ' because Search clicks its button.
                        Browser.btnVesselSearch.PerformClick()
                        Assert.Empty(Names(Search(Browser, "' OR '1'='1", "")))
                        Browser.btnVesselSearch.PerformClick()
                        Dim All As Panels.AVLVesselsGridPanel = Search(Browser, "", "")
                        ' With both boxes empty, every vessel in the test data is listed (six of
                        ' them), and the criteria line reads All vessels.
                        Assert.Equal(6, Names(All).Length)
                        Assert.Equal("Criteria: All vessels", All.lblCriteria.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Home_ShowsWhoIsSignedInWithLoginDisabled()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        ' Home brings back the login panel while signed in. It shows the user with
                        ' its fields disabled, and logout stays available.
                        Browser.btnHome.PerformClick()
                        Dim Login As Panels.AVLLoginPanel = Panel(Of Panels.AVLLoginPanel)(Browser)
                        Assert.True(Login.Visible)
                        Assert.False(Panel(Of Panels.AVLVesselSearchPanel)(Browser).Visible)
                        Assert.Equal("Signed in as alpha", Login.lblSignedIn.Text)
                        Assert.False(Login.LoginEnabled)
                        Assert.True(Browser.btnLogout.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub LogOut_ClearsTheUserOnlyWhenConfirmed()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        ' Answering No to the logout confirmation must leave the user signed in
                        ' and the search panel shown.
                        Answering(DialogResult.No, Sub() Browser.btnLogout.PerformClick())
                        Assert.True(Browser.lblAuthUser.Visible)
                        Assert.True(Panel(Of Panels.AVLVesselSearchPanel)(Browser).Visible)

                        ' Confirming must clear the user everywhere: the header labels are hidden
                        ' and the navigation buttons disabled. The login panel is enabled again
                        ' with empty fields and an empty signed-in line.
                        Assert.Equal(New String() {"Please confirm LogOut"}, Answering(DialogResult.Yes, Sub() Browser.btnLogout.PerformClick()).ToArray())
                        Dim Login As Panels.AVLLoginPanel = Panel(Of Panels.AVLLoginPanel)(Browser)
                        Assert.False(Browser.lblAuthUser.Visible)
                        Assert.False(Browser.pnlLoginLabel.Visible)
                        Assert.False(Browser.btnLogout.Enabled)
                        Assert.False(Browser.btnVesselSearch.Enabled)
                        Assert.False(Browser.btnReports.Enabled)
                        Assert.True(Login.Visible)
                        Assert.True(Login.LoginEnabled)
                        Assert.Equal("", Login.txtUserName.Text & Login.txtPassword.Text & Login.lblSignedIn.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ExitButton_ClosesOnlyWhenConfirmed()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser()
                        ' Only a Yes answer disposes the form. No leaves it open and visible.
                        Answering(DialogResult.No, Sub() Browser.btnExit.PerformClick())
                        Assert.False(Browser.IsDisposed)
                        Assert.True(Browser.Visible)
                        Answering(DialogResult.Yes, Sub() Browser.btnExit.PerformClick())
                        Assert.True(Browser.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Public Sub WindowClose_ClosesOnlyWhenConfirmed()
        OnOwnThread(Sub()
                        Dim Browser As AVLBrowserMainForm = OpenBrowser()
                        ' Closing the window asks for the same kind of confirmation, titled Please
                        ' confirm Exit. No cancels the close, so the form is not disposed.
                        Assert.Equal(New String() {"Please confirm Exit"}, Answering(DialogResult.No, Sub() Browser.Close()).ToArray())
                        Assert.False(Browser.IsDisposed)
                        Answering(DialogResult.Yes, Sub() Browser.Close())
                        Assert.True(Browser.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Public Sub NationalReport_ListsTheVesselsOfTheUsersCountry()
        OnOwnThread(Sub()
                        ' This account's country is expected to be ITA, so the report must hold
                        ' only the two vessels flagged ITA.
                        Dim Browser As AVLBrowserMainForm = OpenBrowser("marco", "rome2008")
                        Dim Shown As DataTable = Nothing
                        ' Handling receives the viewer form when the menu click opens it. The
                        ' handler keeps the grid's table and closes the viewer so the action can
                        ' finish.
                        Handling(Of Common.Forms.ReportViewerForm)(Sub(Viewer)
                                                                       Shown = CType(Viewer.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
                                                                       Viewer.Close()
                                                                   End Sub,
                                                                   Sub() Browser.itmNationalReport.PerformClick())
                        ' The grid must be bound to an rptNationalReport, a separate table loaded
                        ' from the report rows, not to AVL_ViewNationalReport itself.
                        Assert.IsType(Of rptNationalReport)(Shown)
                        ' Lines are sorted before comparing, so the report's own row order does
                        ' not matter. Status is filled by the service from each vessel's
                        ' authorisation dates.
                        Assert.Equal(New String() {"MARE NOSTRUM ITA Authorised", "STELLA MARIS ITA Authorisation expired"}, _
                                     Shown.Rows.Cast(Of DataRow).Select(Function(Row) Row("VesselName") & " " & Row("FlagCountry") & " " & Row("Status")).OrderBy(Function(Line) Line).ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub ContactLinksAndStatisticalReports_OpenTheirAddresses()
        OnOwnThread(Sub()
                        Dim Opened As String = Path.GetTempFileName()
                        Dim Browser As String = Path.ChangeExtension(Opened, ".sh")
                        ' The script appends each address it is started with to the temp file.
                        ' BROWSER names the script, with %s where the address goes, so the opened
                        ' addresses can be read back from the file.
                        File.WriteAllText(Browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> " & Opened & vbLf)
                        ' WaitForExit makes sure the script is executable before any link is
                        ' clicked.
                        Process.Start("chmod", "+x " & Browser).WaitForExit()
                        Environment.SetEnvironmentVariable("BROWSER", Browser & " %s")

                        Dim Form As AVLBrowserMainForm = OpenBrowser("alpha", "alpha2008")
                        ' PictureBox has no PerformClick, so the protected Control.OnClick is
                        ' invoked by reflection to raise Click.
                        Dim Click As Reflection.MethodInfo = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Click.Invoke(Form.pctMail, New Object() {EventArgs.Empty})
                        ' The address is written by another process, so each check waits for it to
                        ' appear in the file instead of reading the file once.
                        WaitFor(Function() File.ReadAllText(Opened).Contains("mailto:avl.contact@mail.example"))
                        Click.Invoke(Form.pctWebPage, New Object() {EventArgs.Empty})
                        WaitFor(Function() File.ReadAllText(Opened).Contains("http://www.commission.example/topic/16163"))
                        ' This menu item is expected to open a document address the same way, not
                        ' to show a report viewer.
                        Form.itmStatisticsReport.PerformClick()
                        WaitFor(Function() File.ReadAllText(Opened).Contains("ftp://ftp.documents.example/vessel_list/AVL_Statistical_Summary.pdf"))
                    End Sub)
    End Sub

End Class
