Partial Class AVLBrowserMainForm

#Region " Windows Form Designer generated code "

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Do NOT modify or move following Component declaration.
	Private components As System.ComponentModel.IContainer

	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents lblLoggedOnAs As System.Windows.Forms.Label
	Friend WithEvents pnlLoginLabel As System.Windows.Forms.Panel
	Friend WithEvents lblAuthUser As System.Windows.Forms.Label
	Friend WithEvents pctLoggedOnAs As System.Windows.Forms.PictureBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents btnLogout As ELVONIA.Common.Controls.VRButton
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents lnkDisclaimer As System.Windows.Forms.LinkLabel
	Friend WithEvents pnlNavigation As System.Windows.Forms.Panel
	Friend WithEvents pctWebPage As System.Windows.Forms.PictureBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents pctMail As System.Windows.Forms.PictureBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents lnkWebPage As System.Windows.Forms.LinkLabel
	Friend WithEvents lnkEmail As System.Windows.Forms.LinkLabel
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents lblHome As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents btnVesselSearch As ELVONIA.Common.Controls.VRButton
	Friend WithEvents lblBrowse As System.Windows.Forms.Label
	Friend WithEvents lblLogOut As System.Windows.Forms.Label
	Friend WithEvents btnHome As ELVONIA.Common.Controls.VRButton
	Friend WithEvents lblExit As System.Windows.Forms.Label
	Friend WithEvents btnExit As ELVONIA.Common.Controls.VRButton
	Friend WithEvents mnuReports As System.Windows.Forms.ContextMenu
	Friend WithEvents itmNationalReport As System.Windows.Forms.MenuItem
	Friend WithEvents pnlPanelsLoader As System.Windows.Forms.Panel
	Friend WithEvents lblReports As System.Windows.Forms.Label
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents btnReports As ELVONIA.Common.Controls.VRButton
	Friend WithEvents itmStatisticsReport As System.Windows.Forms.MenuItem
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents VrButton1 As ELVONIA.Common.Controls.VRButton
    Friend WithEvents VrButton2 As ELVONIA.Common.Controls.VRButton
    Friend WithEvents VrButton3 As ELVONIA.Common.Controls.VRButton

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do NOT modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AVLBrowserMainForm))
        Me.pnlPanelsLoader = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.lnkDisclaimer = New System.Windows.Forms.LinkLabel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnHome = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.btnVesselSearch = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.btnExit = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.btnLogout = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.pnlNavigation = New System.Windows.Forms.Panel
        Me.lblReports = New System.Windows.Forms.Label
        Me.btnReports = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.pctLoggedOnAs = New System.Windows.Forms.PictureBox
        Me.lblLoggedOnAs = New System.Windows.Forms.Label
        Me.pnlLoginLabel = New System.Windows.Forms.Panel
        Me.lblAuthUser = New System.Windows.Forms.Label
        Me.lblHome = New System.Windows.Forms.Label
        Me.lblBrowse = New System.Windows.Forms.Label
        Me.lblLogOut = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pctWebPage = New System.Windows.Forms.PictureBox
        Me.pctMail = New System.Windows.Forms.PictureBox
        Me.lnkEmail = New System.Windows.Forms.LinkLabel
        Me.lnkWebPage = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuReports = New System.Windows.Forms.ContextMenu
        Me.itmNationalReport = New System.Windows.Forms.MenuItem
        Me.itmStatisticsReport = New System.Windows.Forms.MenuItem
        Me.Panel2.SuspendLayout()
        Me.pnlNavigation.SuspendLayout()
        Me.pnlLoginLabel.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlPanelsLoader
        '
        Me.pnlPanelsLoader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlPanelsLoader.BackColor = System.Drawing.Color.Transparent
        Me.pnlPanelsLoader.ForeColor = System.Drawing.Color.Navy
        Me.pnlPanelsLoader.Location = New System.Drawing.Point(8, 245)
        Me.pnlPanelsLoader.Name = "pnlPanelsLoader"
        Me.pnlPanelsLoader.Size = New System.Drawing.Size(1000, 456)
        Me.pnlPanelsLoader.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.lnkDisclaimer)
        Me.Panel2.Controls.Add(Me.lblVersion)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 110)
        Me.Panel2.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "© QUARIVAN-ELVONIA"
        '
        'lnkDisclaimer
        '
        Me.lnkDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.lnkDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lnkDisclaimer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkDisclaimer.LinkColor = System.Drawing.Color.Gold
        Me.lnkDisclaimer.Location = New System.Drawing.Point(6, 22)
        Me.lnkDisclaimer.Name = "lnkDisclaimer"
        Me.lnkDisclaimer.Size = New System.Drawing.Size(64, 23)
        Me.lnkDisclaimer.TabIndex = 19
        Me.lnkDisclaimer.TabStop = True
        Me.lnkDisclaimer.Text = "Disclaimer"
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Yellow
        Me.lblVersion.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVersion.Location = New System.Drawing.Point(921, 6)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(91, 18)
        Me.lblVersion.TabIndex = 18
        Me.lblVersion.Text = "Ver 08.07.01"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(10, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(880, 110)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnHome
        '
        Me.btnHome.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHome.BackColor = System.Drawing.Color.Transparent
        Me.btnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ForeColor = System.Drawing.Color.Transparent
        Me.btnHome.Image = CType(resources.GetObject("btnHome.Image"), System.Drawing.Image)
        Me.btnHome.Location = New System.Drawing.Point(7, 11)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(40, 40)
        Me.btnHome.TabIndex = 5
        '
        'btnVesselSearch
        '
        Me.btnVesselSearch.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnVesselSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnVesselSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVesselSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVesselSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVesselSearch.ForeColor = System.Drawing.Color.Transparent
        Me.btnVesselSearch.Image = CType(resources.GetObject("btnVesselSearch.Image"), System.Drawing.Image)
        Me.btnVesselSearch.Location = New System.Drawing.Point(128, 11)
        Me.btnVesselSearch.Name = "btnVesselSearch"
        Me.btnVesselSearch.Size = New System.Drawing.Size(40, 40)
        Me.btnVesselSearch.TabIndex = 6
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Transparent
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(512, 11)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(40, 40)
        Me.btnExit.TabIndex = 7
        '
        'btnLogout
        '
        Me.btnLogout.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLogout.BackColor = System.Drawing.Color.Transparent
        Me.btnLogout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogout.ForeColor = System.Drawing.Color.Transparent
        Me.btnLogout.Image = CType(resources.GetObject("btnLogout.Image"), System.Drawing.Image)
        Me.btnLogout.Location = New System.Drawing.Point(376, 11)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(48, 40)
        Me.btnLogout.TabIndex = 8
        '
        'pnlNavigation
        '
        Me.pnlNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlNavigation.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.pnlNavigation.BackgroundImage = CType(resources.GetObject("pnlNavigation.BackgroundImage"), System.Drawing.Image)
        Me.pnlNavigation.Controls.Add(Me.lblReports)
        Me.pnlNavigation.Controls.Add(Me.btnReports)
        Me.pnlNavigation.Controls.Add(Me.pctLoggedOnAs)
        Me.pnlNavigation.Controls.Add(Me.lblLoggedOnAs)
        Me.pnlNavigation.Controls.Add(Me.pnlLoginLabel)
        Me.pnlNavigation.Controls.Add(Me.lblHome)
        Me.pnlNavigation.Controls.Add(Me.lblBrowse)
        Me.pnlNavigation.Controls.Add(Me.lblLogOut)
        Me.pnlNavigation.Controls.Add(Me.lblExit)
        Me.pnlNavigation.Controls.Add(Me.btnLogout)
        Me.pnlNavigation.Controls.Add(Me.btnHome)
        Me.pnlNavigation.Controls.Add(Me.btnVesselSearch)
        Me.pnlNavigation.Controls.Add(Me.btnExit)
        Me.pnlNavigation.ForeColor = System.Drawing.Color.DimGray
        Me.pnlNavigation.Location = New System.Drawing.Point(0, 160)
        Me.pnlNavigation.Name = "pnlNavigation"
        Me.pnlNavigation.Size = New System.Drawing.Size(1016, 64)
        Me.pnlNavigation.TabIndex = 14
        '
        'lblReports
        '
        Me.lblReports.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReports.BackColor = System.Drawing.Color.Transparent
        Me.lblReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReports.ForeColor = System.Drawing.Color.Blue
        Me.lblReports.Location = New System.Drawing.Point(294, 22)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.Size = New System.Drawing.Size(66, 23)
        Me.lblReports.TabIndex = 61
        Me.lblReports.Text = "Reports"
        '
        'btnReports
        '
        Me.btnReports.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReports.BackColor = System.Drawing.Color.Transparent
        Me.btnReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReports.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.ForeColor = System.Drawing.Color.Transparent
        Me.btnReports.Image = CType(resources.GetObject("btnReports.Image"), System.Drawing.Image)
        Me.btnReports.Location = New System.Drawing.Point(248, 11)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(40, 40)
        Me.btnReports.TabIndex = 60
        '
        'pctLoggedOnAs
        '
        Me.pctLoggedOnAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pctLoggedOnAs.BackColor = System.Drawing.Color.Transparent
        Me.pctLoggedOnAs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctLoggedOnAs.Image = CType(resources.GetObject("pctLoggedOnAs.Image"), System.Drawing.Image)
        Me.pctLoggedOnAs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pctLoggedOnAs.Location = New System.Drawing.Point(982, 25)
        Me.pctLoggedOnAs.Name = "pctLoggedOnAs"
        Me.pctLoggedOnAs.Size = New System.Drawing.Size(18, 24)
        Me.pctLoggedOnAs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctLoggedOnAs.TabIndex = 59
        Me.pctLoggedOnAs.TabStop = False
        Me.pctLoggedOnAs.Visible = False
        '
        'lblLoggedOnAs
        '
        Me.lblLoggedOnAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoggedOnAs.BackColor = System.Drawing.Color.Transparent
        Me.lblLoggedOnAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoggedOnAs.ForeColor = System.Drawing.Color.Black
        Me.lblLoggedOnAs.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLoggedOnAs.Location = New System.Drawing.Point(912, 3)
        Me.lblLoggedOnAs.Name = "lblLoggedOnAs"
        Me.lblLoggedOnAs.Size = New System.Drawing.Size(91, 18)
        Me.lblLoggedOnAs.TabIndex = 17
        Me.lblLoggedOnAs.Text = "Logged On as"
        Me.lblLoggedOnAs.Visible = False
        '
        'pnlLoginLabel
        '
        Me.pnlLoginLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoginLabel.BackColor = System.Drawing.Color.Transparent
        Me.pnlLoginLabel.Controls.Add(Me.lblAuthUser)
        Me.pnlLoginLabel.Location = New System.Drawing.Point(615, 20)
        Me.pnlLoginLabel.Name = "pnlLoginLabel"
        Me.pnlLoginLabel.Size = New System.Drawing.Size(360, 35)
        Me.pnlLoginLabel.TabIndex = 16
        Me.pnlLoginLabel.Visible = False
        '
        'lblAuthUser
        '
        Me.lblAuthUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuthUser.BackColor = System.Drawing.Color.Transparent
        Me.lblAuthUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthUser.ForeColor = System.Drawing.Color.DarkRed
        Me.lblAuthUser.Location = New System.Drawing.Point(0, 1)
        Me.lblAuthUser.Name = "lblAuthUser"
        Me.lblAuthUser.Size = New System.Drawing.Size(358, 28)
        Me.lblAuthUser.TabIndex = 14
        Me.lblAuthUser.Text = "[{0} <{1}>, {2} mode]"
        Me.lblAuthUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAuthUser.Visible = False
        '
        'lblHome
        '
        Me.lblHome.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHome.BackColor = System.Drawing.Color.Transparent
        Me.lblHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.ForeColor = System.Drawing.Color.Navy
        Me.lblHome.Location = New System.Drawing.Point(52, 22)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(56, 23)
        Me.lblHome.TabIndex = 13
        Me.lblHome.Text = "Home"
        '
        'lblBrowse
        '
        Me.lblBrowse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBrowse.BackColor = System.Drawing.Color.Transparent
        Me.lblBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrowse.ForeColor = System.Drawing.Color.Navy
        Me.lblBrowse.Location = New System.Drawing.Point(176, 22)
        Me.lblBrowse.Name = "lblBrowse"
        Me.lblBrowse.Size = New System.Drawing.Size(64, 23)
        Me.lblBrowse.TabIndex = 12
        Me.lblBrowse.Text = "Browse"
        '
        'lblLogOut
        '
        Me.lblLogOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLogOut.BackColor = System.Drawing.Color.Transparent
        Me.lblLogOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLogOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogOut.ForeColor = System.Drawing.Color.Navy
        Me.lblLogOut.Location = New System.Drawing.Point(432, 22)
        Me.lblLogOut.Name = "lblLogOut"
        Me.lblLogOut.Size = New System.Drawing.Size(64, 22)
        Me.lblLogOut.TabIndex = 11
        Me.lblLogOut.Text = "Log Out"
        '
        'lblExit
        '
        Me.lblExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExit.ForeColor = System.Drawing.Color.Red
        Me.lblExit.Location = New System.Drawing.Point(560, 22)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(40, 23)
        Me.lblExit.TabIndex = 10
        Me.lblExit.Text = "Exit"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 110)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 45)
        Me.Panel3.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label11.Location = New System.Drawing.Point(712, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 18)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Beta"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1016, 45)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ELVONIA Authorised Vessels List Browser"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Controls.Add(Me.pctWebPage)
        Me.Panel5.Controls.Add(Me.pctMail)
        Me.Panel5.Controls.Add(Me.lnkEmail)
        Me.Panel5.Controls.Add(Me.lnkWebPage)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 709)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1016, 32)
        Me.Panel5.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(647, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(88, 15)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "+390655500100"
        Me.ToolTip1.SetToolTip(Me.Label8, "Fax")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox3.Location = New System.Drawing.Point(617, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(28, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 60
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Fax")
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(519, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(94, 15)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "+390655500135 "
        Me.ToolTip1.SetToolTip(Me.Label7, "Telephone")
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(493, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Telephone")
        '
        'pctWebPage
        '
        Me.pctWebPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pctWebPage.BackColor = System.Drawing.Color.Transparent
        Me.pctWebPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctWebPage.Image = CType(resources.GetObject("pctWebPage.Image"), System.Drawing.Image)
        Me.pctWebPage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pctWebPage.Location = New System.Drawing.Point(142, 3)
        Me.pctWebPage.Name = "pctWebPage"
        Me.pctWebPage.Size = New System.Drawing.Size(22, 22)
        Me.pctWebPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctWebPage.TabIndex = 57
        Me.pctWebPage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pctWebPage, "For further information please visit our AVL Section on the ELVONIA Website")
        '
        'pctMail
        '
        Me.pctMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pctMail.BackColor = System.Drawing.Color.Transparent
        Me.pctMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pctMail.Image = CType(resources.GetObject("pctMail.Image"), System.Drawing.Image)
        Me.pctMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pctMail.Location = New System.Drawing.Point(415, 5)
        Me.pctMail.Name = "pctMail"
        Me.pctMail.Size = New System.Drawing.Size(21, 18)
        Me.pctMail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMail.TabIndex = 56
        Me.pctMail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pctMail, "Send an Email")
        '
        'lnkEmail
        '
        Me.lnkEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkEmail.BackColor = System.Drawing.Color.Transparent
        Me.lnkEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEmail.ForeColor = System.Drawing.Color.Black
        Me.lnkEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkEmail.LinkArea = New System.Windows.Forms.LinkArea(0, 96)
        Me.lnkEmail.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkEmail.LinkColor = System.Drawing.Color.Black
        Me.lnkEmail.Location = New System.Drawing.Point(441, 8)
        Me.lnkEmail.Name = "lnkEmail"
        Me.lnkEmail.Size = New System.Drawing.Size(38, 15)
        Me.lnkEmail.TabIndex = 55
        Me.lnkEmail.TabStop = True
        Me.lnkEmail.Text = "Email"
        Me.ToolTip1.SetToolTip(Me.lnkEmail, "Send an Email")
        '
        'lnkWebPage
        '
        Me.lnkWebPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkWebPage.BackColor = System.Drawing.Color.Transparent
        Me.lnkWebPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWebPage.ForeColor = System.Drawing.Color.Black
        Me.lnkWebPage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkWebPage.LinkArea = New System.Windows.Forms.LinkArea(0, 96)
        Me.lnkWebPage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkWebPage.LinkColor = System.Drawing.Color.Black
        Me.lnkWebPage.Location = New System.Drawing.Point(166, 8)
        Me.lnkWebPage.Name = "lnkWebPage"
        Me.lnkWebPage.Size = New System.Drawing.Size(240, 23)
        Me.lnkWebPage.TabIndex = 54
        Me.lnkWebPage.TabStop = True
        Me.lnkWebPage.Text = "ELVONIA Website - Authorised Vessels List [AVL]"
        Me.ToolTip1.SetToolTip(Me.lnkWebPage, "For further information please visit our AVL Section on the ELVONIA Website")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(752, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(264, 16)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Via Esempio 10 - 00100 Rome, Italy "
        Me.ToolTip1.SetToolTip(Me.Label6, "Mail Address")
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 23)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "ELVONIA Statistics Unit"
        '
        'mnuReports
        '
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmNationalReport, Me.itmStatisticsReport})
        '
        'itmNationalReport
        '
        Me.itmNationalReport.Index = 0
        Me.itmNationalReport.Text = "National Status Report"
        '
        'itmStatisticsReport
        '
        Me.itmStatisticsReport.Index = 1
        Me.itmStatisticsReport.Text = "Statistical Reports"
        '
        'AVLBrowserMainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlNavigation)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlPanelsLoader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AVLBrowserMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELVONIA Authorised Vessels List - Browser Tool"
        Me.Panel2.ResumeLayout(False)
        Me.pnlNavigation.ResumeLayout(False)
        Me.pnlLoginLabel.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
