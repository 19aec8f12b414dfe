Namespace Panels

    ''' <summary>
    ''' User name and password, checked by the web service through the data layer.
    ''' </summary>
    Public Class AVLLoginPanel
        Inherits UserControl

        ''' <summary>
        ''' Raised only when the data layer accepted the name and password. By then
        ''' DataAccessLayer.Login has already stored the user and raised UserChanged.
        ''' </summary>
        Public Event LoginSucceeded(ByVal AuthUser As ELVONIA_SERVER.User)

        Private m_DAL As DataAccessLayer

        Friend WithEvents txtUserName As New TextBox()
        Friend WithEvents txtPassword As New TextBox()
        Friend WithEvents btnLogin As New Button()
        Friend WithEvents lblSignedIn As New Label()

        Public Sub New(ByVal DAL As DataAccessLayer)
            MyBase.New()
            m_DAL = DAL
            Dim lblUserName As New Label()
            lblUserName.Text = "User name"
            lblUserName.SetBounds(300, 100, 100, 23)
            txtUserName.SetBounds(410, 100, 200, 23)
            Dim lblPassword As New Label()
            lblPassword.Text = "Password"
            lblPassword.SetBounds(300, 135, 100, 23)
            txtPassword.SetBounds(410, 135, 200, 23)
            txtPassword.PasswordChar = "*"c
            btnLogin.Text = "Login"
            btnLogin.SetBounds(410, 170, 100, 28)
            lblSignedIn.SetBounds(300, 215, 400, 23)
            Controls.AddRange(New Control() {lblUserName, txtUserName, lblPassword, txtPassword, btnLogin, lblSignedIn})
        End Sub

        ''' <summary>
        ''' The getter reads only the button, so it reports the text boxes' state only as long as
        ''' this setter is what changes all three.
        ''' </summary>
        Public Property LoginEnabled() As Boolean
            Get
                Return btnLogin.Enabled
            End Get
            Set(ByVal Value As Boolean)
                txtUserName.Enabled = Value
                txtPassword.Enabled = Value
                btnLogin.Enabled = Value
            End Set
        End Property

        ''' <summary>
        ''' Clears what was typed; the signed-in line follows the data layer's current user.
        ''' </summary>
        Public Sub ResetFields()
            txtUserName.Text = ""
            txtPassword.Text = ""
            ' After LogOut has set CurrentUser to Nothing, this empties the signed-in line too.
            ' While someone is signed in, their name stays shown.
            TrackUser()
        End Sub

        ''' <summary>
        ''' Shows whom the program is signed in as, if anyone.
        ''' </summary>
        Public Sub TrackUser()
            ' CurrentUser is read on every call, not kept. The label is therefore right only as of
            ' the last TrackUser or ResetFields call, since this panel does not listen to
            ' UserChanged.
            If m_DAL.CurrentUser Is Nothing Then
                lblSignedIn.Text = ""
            Else
                lblSignedIn.Text = "Signed in as " & m_DAL.CurrentUser.UserName
            End If
        End Sub

        Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
            Dim AuthUser As ELVONIA_SERVER.User
            Try
                ' Any exception from the web call is shown in a critical box and ends the click.
                ' Nothing is raised and the typed text is kept.
                AuthUser = m_DAL.Login(txtUserName.Text, txtPassword.Text)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Login")
                Return
            End Try
            ' Nothing means the service refused the pair. The fields stay filled for correction,
            ' and LoginSucceeded is not raised.
            If AuthUser Is Nothing Then
                MsgBox("Wrong user name or password.", MsgBoxStyle.Exclamation, "Login")
            Else
                RaiseEvent LoginSucceeded(AuthUser)
            End If
        End Sub

    End Class

End Namespace
