Partial Class DownloaderForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Win Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlLoading As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rpLatestUpdate As Common.Controls.RankPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCompulsory As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSubmissionDate As System.Windows.Forms.Label
    Friend WithEvents lblVersionNumber As System.Windows.Forms.Label
    Friend WithEvents pnlWarning As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnDownload As ELVONIA.Common.Controls.VRButton
    Friend WithEvents btnExit As ELVONIA.Common.Controls.VRButton
    Friend WithEvents btnContinue As ELVONIA.Common.Controls.VRButton
    Friend WithEvents pctStatus As System.Windows.Forms.PictureBox
    Friend WithEvents rpButtons As System.Windows.Forms.Panel
    Friend WithEvents lblContinue As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DownloaderForm))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pctStatus = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlLoading = New System.Windows.Forms.Panel
        Me.rpLatestUpdate = New ELVONIA.Common.Controls.RankPanel
        Me.lblCompulsory = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblSubmissionDate = New System.Windows.Forms.Label
        Me.lblVersionNumber = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rpButtons = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnDownload = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnExit = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.lblContinue = New System.Windows.Forms.Label
        Me.btnContinue = New ELVONIA.Common.Controls.VRButton(Me.components)
        Me.pnlWarning = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lblWarning = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlLoading.SuspendLayout()
        Me.rpLatestUpdate.SuspendLayout()
        Me.rpButtons.SuspendLayout()
        Me.pnlWarning.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.lblVersion)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 110)
        Me.Panel2.TabIndex = 5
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
        Me.PictureBox1.Location = New System.Drawing.Point(5, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(880, 110)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblStatus.ForeColor = System.Drawing.Color.DarkRed
        Me.lblStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatus.Location = New System.Drawing.Point(344, 8)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(608, 32)
        Me.lblStatus.TabIndex = 25
        Me.lblStatus.Text = "Checking for updates,  please wait..."
        '
        'pctStatus
        '
        Me.pctStatus.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pctStatus.Image = CType(resources.GetObject("pctStatus.Image"), System.Drawing.Image)
        Me.pctStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pctStatus.Location = New System.Drawing.Point(288, 0)
        Me.pctStatus.Name = "pctStatus"
        Me.pctStatus.Size = New System.Drawing.Size(40, 40)
        Me.pctStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctStatus.TabIndex = 26
        Me.pctStatus.TabStop = False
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
        Me.Panel3.TabIndex = 27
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
        Me.Label11.TabIndex = 19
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
        'pnlLoading
        '
        Me.pnlLoading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoading.Controls.Add(Me.lblStatus)
        Me.pnlLoading.Controls.Add(Me.pctStatus)
        Me.pnlLoading.Location = New System.Drawing.Point(0, 168)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(1016, 48)
        Me.pnlLoading.TabIndex = 28
        '
        'rpLatestUpdate
        '
        Me.rpLatestUpdate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rpLatestUpdate.BackColor = System.Drawing.Color.Transparent
        Me.rpLatestUpdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rpLatestUpdate.Caption = "Latest Update"
        Me.rpLatestUpdate.CaptionColor = System.Drawing.Color.DarkRed
        Me.rpLatestUpdate.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rpLatestUpdate.CaptionHeight = 18
        Me.rpLatestUpdate.CollectionsLogicConnector = Nothing
        Me.rpLatestUpdate.Controls.Add(Me.lblCompulsory)
        Me.rpLatestUpdate.Controls.Add(Me.lblTitle)
        Me.rpLatestUpdate.Controls.Add(Me.lblSubmissionDate)
        Me.rpLatestUpdate.Controls.Add(Me.lblVersionNumber)
        Me.rpLatestUpdate.Controls.Add(Me.Label6)
        Me.rpLatestUpdate.Controls.Add(Me.Label5)
        Me.rpLatestUpdate.Controls.Add(Me.Label4)
        Me.rpLatestUpdate.Controls.Add(Me.Label3)
        Me.rpLatestUpdate.DataTarget = ""
        Me.rpLatestUpdate.FieldsLogicConnector = Nothing
        Me.rpLatestUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.rpLatestUpdate.Location = New System.Drawing.Point(32, 240)
        Me.rpLatestUpdate.Name = "rpLatestUpdate"
        Me.rpLatestUpdate.Rank = 1
        Me.rpLatestUpdate.Size = New System.Drawing.Size(432, 168)
        Me.rpLatestUpdate.TabIndex = 54
        '
        'lblCompulsory
        '
        Me.lblCompulsory.BackColor = System.Drawing.Color.Transparent
        Me.lblCompulsory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompulsory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblCompulsory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompulsory.Location = New System.Drawing.Point(152, 136)
        Me.lblCompulsory.Name = "lblCompulsory"
        Me.lblCompulsory.Size = New System.Drawing.Size(216, 23)
        Me.lblCompulsory.TabIndex = 55
        Me.lblCompulsory.Text = "- - -"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(152, 88)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(264, 48)
        Me.lblTitle.TabIndex = 54
        Me.lblTitle.Text = "- - -"
        '
        'lblSubmissionDate
        '
        Me.lblSubmissionDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSubmissionDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSubmissionDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblSubmissionDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSubmissionDate.Location = New System.Drawing.Point(152, 56)
        Me.lblSubmissionDate.Name = "lblSubmissionDate"
        Me.lblSubmissionDate.Size = New System.Drawing.Size(264, 23)
        Me.lblSubmissionDate.TabIndex = 53
        Me.lblSubmissionDate.Text = "- - -"
        '
        'lblVersionNumber
        '
        Me.lblVersionNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblVersionNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblVersionNumber.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblVersionNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersionNumber.Location = New System.Drawing.Point(152, 24)
        Me.lblVersionNumber.Name = "lblVersionNumber"
        Me.lblVersionNumber.Size = New System.Drawing.Size(264, 23)
        Me.lblVersionNumber.TabIndex = 52
        Me.lblVersionNumber.Text = "- - -"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(16, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 23)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Compulsory"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(16, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 23)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Title"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 23)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Release Date"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 23)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Version Number"
        '
        'rpButtons
        '
        Me.rpButtons.Controls.Add(Me.Label9)
        Me.rpButtons.Controls.Add(Me.btnDownload)
        Me.rpButtons.Controls.Add(Me.Label8)
        Me.rpButtons.Controls.Add(Me.btnExit)
        Me.rpButtons.Controls.Add(Me.lblContinue)
        Me.rpButtons.Controls.Add(Me.btnContinue)
        Me.rpButtons.Location = New System.Drawing.Point(472, 240)
        Me.rpButtons.Name = "rpButtons"
        Me.rpButtons.Size = New System.Drawing.Size(512, 168)
        Me.rpButtons.TabIndex = 55
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(52, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(440, 23)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Download this Update (The application will be automatically closed)"
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDownload.BackColor = System.Drawing.Color.Transparent
        Me.btnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ForeColor = System.Drawing.Color.Transparent
        Me.btnDownload.Image = CType(resources.GetObject("btnDownload.Image"), System.Drawing.Image)
        Me.btnDownload.Location = New System.Drawing.Point(4, 64)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(40, 40)
        Me.btnDownload.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(52, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 23)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Exit"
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
        Me.btnExit.Location = New System.Drawing.Point(4, 112)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(40, 40)
        Me.btnExit.TabIndex = 15
        '
        'lblContinue
        '
        Me.lblContinue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblContinue.BackColor = System.Drawing.Color.Transparent
        Me.lblContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContinue.ForeColor = System.Drawing.Color.Navy
        Me.lblContinue.Location = New System.Drawing.Point(52, 27)
        Me.lblContinue.Name = "lblContinue"
        Me.lblContinue.Size = New System.Drawing.Size(400, 23)
        Me.lblContinue.TabIndex = 14
        Me.lblContinue.Text = "Continue using the current version"
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnContinue.BackColor = System.Drawing.Color.Transparent
        Me.btnContinue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.ForeColor = System.Drawing.Color.Transparent
        Me.btnContinue.Image = CType(resources.GetObject("btnContinue.Image"), System.Drawing.Image)
        Me.btnContinue.Location = New System.Drawing.Point(4, 16)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(40, 40)
        Me.btnContinue.TabIndex = 13
        '
        'pnlWarning
        '
        Me.pnlWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlWarning.Controls.Add(Me.PictureBox3)
        Me.pnlWarning.Controls.Add(Me.lblWarning)
        Me.pnlWarning.Location = New System.Drawing.Point(32, 416)
        Me.pnlWarning.Name = "pnlWarning"
        Me.pnlWarning.Size = New System.Drawing.Size(952, 64)
        Me.pnlWarning.TabIndex = 56
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'lblWarning
        '
        Me.lblWarning.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(56, 8)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(896, 32)
        Me.lblWarning.TabIndex = 0
        Me.lblWarning.Text = "Warning: the reported update is compulsory. This means that you will not be able " & _
            "to use the ELVONIA AVL Browser prior to having installed it."
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(40, 40)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'DownloaderForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(1016, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlWarning)
        Me.Controls.Add(Me.rpButtons)
        Me.Controls.Add(Me.rpLatestUpdate)
        Me.Controls.Add(Me.pnlLoading)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DownloaderForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ELVONIA Authorised Vessels List - Browser Tool"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlLoading.ResumeLayout(False)
        Me.rpLatestUpdate.ResumeLayout(False)
        Me.rpButtons.ResumeLayout(False)
        Me.pnlWarning.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
