' Hosts the main browser window, where one host panel holds the login, vessel search, results grid
' and disclaimer panels, and the AVLBrowserMode property decides which one is shown. Control moves
' by events: a successful login switches to search, and a search request switches to browse and
' hands the filters and condition to a freshly built grid panel. A refine request goes back to
' search. All panels share one DataAccessLayer, whose UserChanged event and CurrentUser drive the
' signed-in label and which navigation buttons are enabled. Exit and window closing both ask for
' confirmation, log out through the DAL and set m_Closing so the user is not asked twice.
Imports HerrLucifer

Public Class AVLBrowserMainForm
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' The DAL must exist before the panels, since each panel is constructed with it.
		m_DAL = New DataAccessLayer()
		AddHandler m_DAL.UserChanged, New DataAccessLayer.UserChangedEventHandler(AddressOf OnUserChanged)
		m_LoginPanel = New ELVONIA.AVL.Panels.AVLLoginPanel(m_DAL)
		m_SearchVesselPanel = New ELVONIA.AVL.Panels.AVLVesselSearchPanel(m_DAL)
		' All four panels are docked to fill the same host panel. The login and disclaimer panels
		' stay visible, and the others stay hidden until their mode is set.
		pnlPanelsLoader.Controls.Add(m_LoginPanel)
		m_LoginPanel.Dock = DockStyle.Fill

		pnlPanelsLoader.Controls.Add(m_SearchVesselPanel)
		m_SearchVesselPanel.Dock = DockStyle.Fill
		m_SearchVesselPanel.Hide()

		m_BrowseVesselsPanel = New ELVONIA.AVL.Panels.AVLVesselsGridPanel(m_DAL)
		pnlPanelsLoader.Controls.Add(m_BrowseVesselsPanel)
		m_BrowseVesselsPanel.Dock = DockStyle.Fill
		m_BrowseVesselsPanel.Hide()

		m_DisclaimerPanel = New ELVONIA.AVL.Panels.DisclaimerPanel(m_DAL)
		pnlPanelsLoader.Controls.Add(m_DisclaimerPanel)
		m_DisclaimerPanel.Dock = DockStyle.Fill
		m_DisclaimerPanel.Hide()

		'register events
		AddHandler m_LoginPanel.LoginSucceeded, New ELVONIA.AVL.Panels.AVLLoginPanel.LoginSucceededEventHandler(AddressOf OnLoginSucceeded)
		AddHandler m_SearchVesselPanel.RequestVesselSearch, New ELVONIA.AVL.Panels.AVLVesselSearchPanel.RequestVesselSearchEventHandler(AddressOf OnVesselsSearchRequested)
		AddHandler m_BrowseVesselsPanel.RequestSearchRefine, New ELVONIA.AVL.Panels.AVLVesselsGridPanel.RequestSearchRefineEventHandler(AddressOf OnRequestSearchRefine)
		AddHandler m_DisclaimerPanel.TermsAccepted, New ELVONIA.AVL.Panels.DisclaimerPanel.TermsAcceptedEventHandler(AddressOf Me.OnTermsAccepted)

		' LOGIN is applied first so the login panel is reset and the buttons match CurrentUser.
		' DISCLAIMER then puts the disclaimer in front and disables navigation until
		' OnTermsAccepted runs.
		AVLBrowserMode = BrowserMode.LOGIN
		AVLBrowserMode = BrowserMode.DISCLAIMER
		InitBaloon()
    End Sub

#Region "Controls Initializers"
  
	Protected popUp As New BalloonToolTip()

	' Initializes the BalloonToolTip
	Protected Sub InitBaloon()
        ' Colours are set on a separate TipColors object and assigned to the tooltip in one step.
        popUp.Font = New Font("tahoma", 8)
        Dim toolTipColors As New HerrLucifer.BalloonToolTip.TipColors()
        With toolTipColors
            .TextForeColor = Color.Blue
            .TipBackColor = Color.LightYellow
            .TitleForeColor = Color.Blue
        End With
        popUp.TipColor = toolTipColors
    End Sub

    ''' <summary>
    ''' Each value is passed unchanged as the icon argument of the popup call in ShowPopup, together
    ''' with the library name given there.
    ''' </summary>
    Protected Enum BaloonIcon As Byte
        INFO = 221
        CRITICAL_ERROR = 222
        LOCK = 47
        FORBIDDEN = 109
        NEWFOLDER = 205
        QUESTION = 23
        SEARCH = 209
    End Enum


    ' Displays a popup.
    Protected Sub ShowPopup(ByVal Title As String, ByVal Text As String, ByVal TargetControl As Control, ByVal Alignment As PopUpAlign, ByVal PopupIcon As BaloonIcon)
        popUp.PopUp(Title, Text, TargetControl, Alignment, "Shell32.dll", PopupIcon, CType(0, HerrLucifer.IconSize), 1, 5, 250, 0)
    End Sub

#End Region

	Private Sub AVLBrowserMainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

	Private WithEvents m_LoginPanel As ELVONIA.AVL.Panels.AVLLoginPanel
	Private WithEvents m_SearchVesselPanel As ELVONIA.AVL.Panels.AVLVesselSearchPanel
	Private WithEvents m_BrowseVesselsPanel As ELVONIA.AVL.Panels.AVLVesselsGridPanel
	Private WithEvents m_DisclaimerPanel As ELVONIA.AVL.Panels.DisclaimerPanel

	Private m_BrowserMode As BrowserMode
	Private m_DAL As DataAccessLayer
	''' <summary>
	''' Holds the last user reported by login or UserChanged, and is cleared on logout and exit.
	''' Button states read m_DAL.CurrentUser instead.
	''' </summary>
	Private m_AuthUser As ELVONIA_SERVER.User

	''' <summary>
	''' Filled by String.Format with UserName, CountryEng and UserTypeEng; for example op1, Italy
	''' and Viewer give "[op1 &lt;Italy&gt;, Viewer mode]".
	''' </summary>
	Private AuthTemplate As String = "[{0} <{1}>, {2} mode]"
	Private GuestAuthTemplate As String = "[Guest]"

	Private m_VersionString As String = ""

	''' <summary>
	''' Setting the version also writes it to lblVersion with a "Ver. " prefix, while the getter
	''' returns the bare value.
	''' </summary>
	Public Property VersionString() As String
		Get
			Return m_VersionString
		End Get
		Set(ByVal Value As String)
			m_VersionString = Value
			lblVersion.Text = "Ver. " & Value
		End Set
	End Property


#Region "AVL Browser interface"

	''' <summary>
	''' Mode changes made through this setter store the mode and then rebuild the visible panel
	''' state through SetBrowserMode.
	''' </summary>
	Private Property AVLBrowserMode() As BrowserMode
		Get
			Return m_BrowserMode
		End Get
		Set(ByVal Value As BrowserMode)
			m_BrowserMode = Value
			SetBrowserMode(Value)
		End Set
	End Property

	Private Sub SetBrowserMode(ByVal BrowserMode As BrowserMode)
		Select Case BrowserMode
			Case AVLBrowserMainForm.BrowserMode.LOGIN
				' LOGIN hides the search panel. It then either creates and wires a login panel if
				' none exists, or hides the other panels and shows the login panel with its fields
				' reset.
				If Not m_SearchVesselPanel Is Nothing Then
					m_SearchVesselPanel.Hide()
				End If
				If m_LoginPanel Is Nothing Then
					m_LoginPanel = New ELVONIA.AVL.Panels.AVLLoginPanel(m_DAL)
					pnlPanelsLoader.Controls.Add(m_LoginPanel)
					m_LoginPanel.Dock = DockStyle.Fill
					AddHandler m_LoginPanel.LoginSucceeded, New ELVONIA.AVL.Panels.AVLLoginPanel.LoginSucceededEventHandler(AddressOf OnLoginSucceeded)
				Else
					m_SearchVesselPanel.Hide()
					m_BrowseVesselsPanel.Hide()
					m_LoginPanel.ResetFields()
					m_LoginPanel.Show()
				End If
				' Buttons follow the DAL's CurrentUser. With nobody signed in, search, logout and
				' reports are disabled and login is allowed. When someone is signed in, reports is
				' left as it was.
				If m_DAL.CurrentUser Is Nothing Then
					btnVesselSearch.Enabled = False
					btnLogout.Enabled = False
					m_LoginPanel.LoginEnabled = True
					btnReports.Enabled = False
				Else
					btnVesselSearch.Enabled = True
					btnLogout.Enabled = True
					m_LoginPanel.LoginEnabled = False
				End If
			Case AVLBrowserMainForm.BrowserMode.VESSELS_SEARCH
				m_LoginPanel.Hide()
				btnVesselSearch.Enabled = True
				' The search panel is created only if it is missing; an existing one is shown
				' again rather than rebuilt.
				If m_SearchVesselPanel Is Nothing Then
					m_SearchVesselPanel = New ELVONIA.AVL.Panels.AVLVesselSearchPanel(m_DAL)
					pnlPanelsLoader.Controls.Add(m_SearchVesselPanel)
					m_SearchVesselPanel.Dock = DockStyle.Fill
				Else
					m_SearchVesselPanel.Show()
				End If
			Case AVLBrowserMainForm.BrowserMode.VESSELS_BROWSE
				' Browse always discards the current grid panel and builds a new one: the refine
				' handler is removed, and the panel is taken out of the host and disposed. A new
				' panel is then wired and docked. Callers must set query data only after this, or
				' it goes to the disposed panel.
				m_SearchVesselPanel.Hide()
				RemoveHandler m_BrowseVesselsPanel.RequestSearchRefine, New ELVONIA.AVL.Panels.AVLVesselsGridPanel.RequestSearchRefineEventHandler(AddressOf OnRequestSearchRefine)
				pnlPanelsLoader.Controls.Remove(m_BrowseVesselsPanel)
				m_BrowseVesselsPanel.Dispose()
				m_BrowseVesselsPanel = New ELVONIA.AVL.Panels.AVLVesselsGridPanel(m_DAL)
				AddHandler m_BrowseVesselsPanel.RequestSearchRefine, New ELVONIA.AVL.Panels.AVLVesselsGridPanel.RequestSearchRefineEventHandler(AddressOf OnRequestSearchRefine)
				pnlPanelsLoader.Controls.Add(m_BrowseVesselsPanel)
				m_BrowseVesselsPanel.Dock = DockStyle.Fill
			Case AVLBrowserMainForm.BrowserMode.DISCLAIMER
				' Disclaimer only brings its panel to the front and locks navigation. It hides no
				' other panel.
				m_DisclaimerPanel.Show()
				m_DisclaimerPanel.BringToFront()
				pnlNavigation.Enabled = False
		End Select
    End Sub


	''' <summary>
	''' Undoes the DISCLAIMER lock. The stored mode is not changed, so after startup it still reads
	''' DISCLAIMER.
	''' </summary>
	Private Sub OnTermsAccepted()
		pnlNavigation.Enabled = True
		m_DisclaimerPanel.Visible = False
    End Sub

	''' <summary>
	''' A Nothing user is ignored, so on sign-out the labels are cleared only by LogOut. For a real
	''' user it shows the signed-in labels, enables reports, formats the label as OnLoginSucceeded
	''' does and calls TrackUser on the login panel.
	''' </summary>
	Private Sub OnUserChanged(ByVal AuthUser As ELVONIA_SERVER.User)
		If Not AuthUser Is Nothing Then
			m_AuthUser = AuthUser
			lblAuthUser.Visible = True
			pctLoggedOnAs.Visible = True
			lblLoggedOnAs.Visible = True
			btnReports.Enabled = True
			If m_AuthUser.IdUserType = ELVONIA_SERVER.RootUserTypes.GUEST Then
				lblAuthUser.Text = GuestAuthTemplate
			Else
				lblAuthUser.Text = String.Format(AuthTemplate, m_AuthUser.UserName, m_AuthUser.CountryEng, m_AuthUser.UserTypeEng)
			End If
			m_LoginPanel.TrackUser()
		End If
	End Sub

#End Region

	''' <summary>
	''' Sets the label from the event's user, enables logout and moves to search mode.
	''' </summary>
	Private Sub OnLoginSucceeded(ByVal AuthUser As ELVONIA_SERVER.User)
		m_AuthUser = AuthUser
		lblAuthUser.Visible = True
		pnlLoginLabel.Visible = True
		btnLogout.Enabled = True
		If m_AuthUser.IdUserType = ELVONIA_SERVER.RootUserTypes.GUEST Then
			lblAuthUser.Text = GuestAuthTemplate
		Else
			lblAuthUser.Text = String.Format(AuthTemplate, m_AuthUser.UserName, m_AuthUser.CountryEng, m_AuthUser.UserTypeEng)
		End If
		AVLBrowserMode = BrowserMode.VESSELS_SEARCH
    End Sub

	Private Sub LogOut()
		' Only a Yes answer logs out through the DAL, clears the stored user and hides the
		' signed-in labels before returning to LOGIN, where CurrentUser sets the button states.
		If MsgBox("Are you sure you want to log out from the current working session?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Please confirm LogOut") = MsgBoxResult.Yes Then
			m_DAL.LogOut()
			m_AuthUser = Nothing
			pnlLoginLabel.Visible = False
			lblAuthUser.Visible = False
			pctLoggedOnAs.Visible = False
			lblLoggedOnAs.Visible = False
            btnReports.Enabled = False
			AVLBrowserMode = BrowserMode.LOGIN
		End If
	End Sub

	Private Sub OnVesselsSearchRequested(ByVal Condition As String, ByVal TargetDataset As DataSet, ByVal FiltersTable As DataTable)
		' The mode must be set first, because VESSELS_BROWSE replaces m_BrowseVesselsPanel; the
		' filters and condition then go to the new panel. TargetDataset is not used here.
		AVLBrowserMode = BrowserMode.VESSELS_BROWSE
        m_BrowseVesselsPanel.FiltersDT = FiltersTable
        m_BrowseVesselsPanel.SetQueryParams(Condition)
    End Sub

    Private Sub OnRequestSearchRefine()
		AVLBrowserMode = BrowserMode.VESSELS_SEARCH
	End Sub


#Region " Enums "

	Private Enum BrowserMode As Byte
		LOGIN
		VESSELS_SEARCH
		VESSELS_BROWSE
		DISCLAIMER
	End Enum

#End Region

	Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
		LogOut()
	End Sub

	Private Sub btnVesselSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVesselSearch.Click
		AVLBrowserMode = BrowserMode.VESSELS_SEARCH
	End Sub

	Private Sub pnlPanelsLoader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlPanelsLoader.Paint

	End Sub

	''' <summary>
	''' m_Closing is set before Application.Exit so the Closing handler below lets the window close
	''' without asking again.
	''' </summary>
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		If MsgBox("Are you sure you want to close the ELVONIA Authorised Vessels List Browser?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Please confirm Exit") = MsgBoxResult.Yes Then
			m_DAL.LogOut()
			m_AuthUser = Nothing
			m_Closing = True
			Application.Exit()
		End If
	End Sub

	Private Sub pnlNavigation_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlNavigation.Paint

	End Sub

	Private Sub lnkEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEmail.LinkClicked
		' Hands the mail link to xdg-open so the desktop's default handler opens it. The picture
		' beside the link does the same, and the web page link and picture work the same way.
		Process.Start("xdg-open", "mailto:avl.contact@mail.example")
	End Sub

	Private Sub pctMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctMail.Click
		Process.Start("xdg-open", "mailto:avl.contact@mail.example")
	End Sub

	Private Sub lnkWebPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebPage.LinkClicked
		Process.Start("xdg-open", "http://www.commission.example/topic/16163")
	End Sub

	Private Sub pctWebPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctWebPage.Click
		Process.Start("xdg-open", "http://www.commission.example/topic/16163")
	End Sub

	Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
		AVLBrowserMode = BrowserMode.LOGIN
	End Sub

	Private m_Closing As Boolean = False

	Private Sub AVLBrowserMainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' When closing was not started by Exit, the close is cancelled first and the same
		' confirmation as btnExit is shown. On Yes, the flag is set and Application.Exit ends the
		' application, and this time the check passes.
		If Not m_Closing Then
			e.Cancel = True
			If MsgBox("Are you sure you want to close the ELVONIA Authorised Vessels List Browser?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Please confirm Exit") = MsgBoxResult.Yes Then
				m_DAL.LogOut()
				m_AuthUser = Nothing
				m_Closing = True
				Application.Exit()
			End If
		End If
	End Sub

	Private Sub lnkDisclaimer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDisclaimer.LinkClicked
		' Calls SetBrowserMode directly, so the disclaimer is shown and navigation is locked while
		' m_BrowserMode keeps its previous value.
		SetBrowserMode(BrowserMode.DISCLAIMER)
	End Sub

	Private Sub lblHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHome.Click
		' Each label shortcut raises its matching button's click through PerformClick, so one
		' handler holds the logic and a disabled button also blocks its label.
		btnHome.PerformClick()
	End Sub

	Private Sub lblBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBrowse.Click
		btnVesselSearch.PerformClick()
	End Sub

	Private Sub lblLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLogOut.Click
		btnLogout.PerformClick()
	End Sub

	Private Sub lblExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
		btnExit.PerformClick()
	End Sub

	Private Sub lblReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReports.Click
		btnReports.PerformClick()
	End Sub

	Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
		With mnuReports
			' The national report item is enabled only for NATIONAL_REP users. The menu opens at
			' the cursor, converted to form coordinates.
			itmNationalReport.Enabled = m_DAL.CurrentUser.IdUserType.Equals(ELVONIA_SERVER.RootUserTypes.NATIONAL_REP)
			.Show(Me, PointToClient(Cursor.Position))
		End With
	End Sub


	Private Sub itmNationalReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmNationalReport.Click
		' Requests the national report for the signed-in user's country code, then builds the
		' report from the DAL dataset's AVL_ViewNationalReport table and shows it modally.
		m_DAL.GetNationalReport(m_DAL.CurrentUser.CountryCode)
		Dim NatRepForm As New ELVONIA.Common.Forms.ReportViewerForm(New rptNationalReport(m_DAL.m_AVLds.AVL_ViewNationalReport))
		NatRepForm.ShowDialog()
	End Sub


	Private Sub itmStatisticsReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmStatisticsReport.Click
		' Opens the statistical summary document through xdg-open, as the other links do.
		Process.Start("xdg-open", "ftp://ftp.documents.example/vessel_list/AVL_Statistical_Summary.pdf")
	End Sub

	Private Sub itmNationalReport_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles itmNationalReport.Select

	End Sub
End Class
