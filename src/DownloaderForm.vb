Imports ELVONIA.Common.Controls
Imports System.Web.Services.Protocols
Imports ELVONIA.Common
Imports System.Threading
Imports System.Security.Principal

Public Class DownloaderForm

    ''' <summary>
    ''' If the data access layer cannot be created, the error is only shown and m_DAL stays Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Try
            m_DAL = New DataAccessLayer()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, a failure here reaches the caller. VersionString needs
    ''' the labels, so it must come after InitializeComponent.
    ''' </summary>
    Public Sub New(ByVal ThisVersion As String)
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'creates instance of data access layer
        m_DAL = New DataAccessLayer()

        'Add any initialization after the InitializeComponent() call
        VersionString = ThisVersion

    End Sub

    Public Event RunAVLRequested()

    Dim m_DAL As DataAccessLayer
    Dim m_upd As ELVONIA_SERVER.AVL_Update
    'Used to store the current Form Status
    Private Enum Form_Status As Byte
        LOOKING_FOR_UPDATES
        UPDATE_FOUND
        UPDATE_COMPULSORY
    End Enum

    'Asynchronous call to webservice to check for updates
    <System.STAThreadAttribute()> _
    Private Sub BeginUpdate()
        'Disable Buttons
        Me.Invoke(New MethodInvoker(Sub() rpButtons.Enabled = False))


        'Create thread which will execute the WebMethod synchronously.
        'this will execute the function "LookForUpdates". 
        Dim updateThread As Thread = New Thread(New ThreadStart(AddressOf LookForUpdates))
        updateThread.IsBackground = True
        ' Fixes the culture of this thread, so any culture-dependent conversion done on it follows
        ' en-GB rather than the user's settings.
        updateThread.CurrentCulture = New System.Globalization.CultureInfo("en-GB")
        updateThread.Start()

        'wait for search to be completed before releasing more forms.
        While _SearchFinished = False
        End While
        ' What follows changes the form and raises RunAVLRequested, so it runs on the form's thread.
        Me.Invoke(New MethodInvoker(Sub()
            rpButtons.Enabled = True

            'Check if update was found
            If Not m_upd Is Nothing Then
                'update was found
                'check if update is compulsory or not
                If m_upd.IsCompulsory = True Then
                    ' Compulsory updates disable Continue and its label, leaving only Download or
                    ' Exit.
                    SetPanelStatus(Form_Status.UPDATE_COMPULSORY)
                Else
                    SetPanelStatus(Form_Status.UPDATE_FOUND)
                End If
                lblCompulsory.Text = IIf(m_upd.IsCompulsory = True, "Yes", "No")
                lblTitle.Text = m_upd.TitleEng
                lblVersionNumber.Text = m_upd.VersionNumber
                lblSubmissionDate.Text = m_upd.SubmissionDate
                pnlWarning.Visible = m_upd.IsCompulsory
            Else
                'update not found
                RaiseEvent RunAVLRequested()
            End If
        End Sub))
    End Sub

    ''' <summary>
    ''' BeginUpdate runs on its own thread so its wait loop does not hold up this Load handler.
    ''' </summary>
    Private Sub DownloaderForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetPanelStatus(Form_Status.LOOKING_FOR_UPDATES)
        'check if there are any updates
        Dim updateThread As Thread = New Thread(New ThreadStart(AddressOf BeginUpdate))
        ' Background threads do not keep the process running after Application.Exit.
        updateThread.IsBackground = True
        updateThread.CurrentCulture = New System.Globalization.CultureInfo("en-GB")
        updateThread.Start()
    End Sub
    ''' <summary>
    ''' Set by LookForUpdates once the call ends, whether it succeeded or failed; BeginUpdate waits
    ''' on it. It is never reset.
    ''' </summary>
    Private _SearchFinished As Boolean = False


    'Actual check for updates
    <System.STAThreadAttribute()> _
    Private Sub LookForUpdates()

        ' A failed server call shows its message and leaves m_upd as Nothing, so BeginUpdate
        ' treats it like "no update" and raises RunAVLRequested.
        Try
            ''check if there are new updates available online
            m_upd = m_DAL.GetAVLUpdates(VERSION)
        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() MsgBox(ex.Message)))
        End Try

        'End of search

        _SearchFinished = True

    End Sub

    Private Sub pnlLoading_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLoading.Paint

    End Sub

    Private Sub SetPanelStatus(ByVal Status As Form_Status)
        Select Case Status
            Case Form_Status.LOOKING_FOR_UPDATES
                pctStatus.Image = ImageList1.Images(0)
                rpButtons.Enabled = False
                rpLatestUpdate.Enabled = False
                pnlWarning.Visible = False
            Case Form_Status.UPDATE_COMPULSORY
                lblStatus.Text = "Update Available. Please select an option below."
                pctStatus.Image = ImageList1.Images(1)
                rpButtons.Enabled = True
                rpLatestUpdate.Enabled = True
                btnContinue.Enabled = False
                lblContinue.Enabled = False
            Case Form_Status.UPDATE_FOUND
                lblStatus.Text = "Update Available. Please select an option below."
                pctStatus.Image = ImageList1.Images(1)
                rpButtons.Enabled = True
                rpLatestUpdate.Enabled = True
        End Select
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'exit button
        Application.Exit()
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        'download update
        'open download page of ELVONIA website
        Dim downloadUri As Uri = Nothing
        ' Only an absolute http or https address is opened; any other or malformed value opens
        ' nothing, but the application still exits below.
        If Uri.TryCreate(m_upd.Url, UriKind.Absolute, downloadUri) AndAlso _
            (downloadUri.Scheme = Uri.UriSchemeHttp OrElse downloadUri.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start("xdg-open", downloadUri.AbsoluteUri)
        End If
        'exit application
        Application.Exit()

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Dim newForm As New AVLBrowserMainForm

        'set form version
        newForm.VersionString = VERSION

        ' Hidden rather than closed, so this form stays alive while the browser form is shown.
        Me.Hide()

        newForm.Show()
    End Sub

    Private Sub DownloaderForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Focus()
    End Sub
    Dim VERSION As String = ""
    Public Property VersionString() As String
        Get
            Return VERSION
        End Get
        Set(ByVal Value As String)
            ' For example, "1.2" shows as "Ver. 1.2".
            VERSION = Value
            lblVersion.Text = "Ver. " & Value
        End Set
    End Property

    Private Sub DownloaderForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus

    End Sub

    Private Sub btnContinue_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.GotFocus

    End Sub
End Class
