''' <summary>
''' The browser's access to the ELVONIA AVL web service, and who is signed in.
''' </summary>
Public Class DataAccessLayer

    Public m_AVLds As New AVLds()

    Private m_Service As New ELVONIA_SERVER.AVLWebService()
    Private m_CurrentUser As ELVONIA_SERVER.User

    ''' <summary>
    ''' Raised with the signed-in user, and with Nothing when the user logs out.
    ''' </summary>
    Public Event UserChanged(ByVal AuthUser As ELVONIA_SERVER.User)

    Public ReadOnly Property CurrentUser() As ELVONIA_SERVER.User
        Get
            Return m_CurrentUser
        End Get
    End Property

    ''' <summary>
    ''' Asks the web service to check the password. Returns the user, or Nothing when refused.
    ''' </summary>
    Public Function Login(ByVal UserName As String, ByVal Password As String) As ELVONIA_SERVER.User
        Dim AuthUser As ELVONIA_SERVER.User = m_Service.AuthenticateUser(UserName, Password)
        If Not AuthUser Is Nothing Then
            m_CurrentUser = AuthUser
            RaiseEvent UserChanged(AuthUser)
        End If
        Return AuthUser
    End Function

    Public Sub LogOut()
        m_CurrentUser = Nothing
        RaiseEvent UserChanged(Nothing)
    End Sub

    ''' <summary>
    ''' The newest update above Version, or Nothing when there is none.
    ''' </summary>
    Public Function GetAVLUpdates(ByVal Version As String) As ELVONIA_SERVER.AVL_Update
        Return m_Service.GetAVLUpdates(Version)
    End Function

    ''' <summary>
    ''' Fills AVL_Vessels with the vessels that match Condition, a DataTable.Select filter.
    ''' </summary>
    Public Function SearchVessels(ByVal Condition As String) As DataTable
        Fill(m_AVLds.AVL_Vessels, m_Service.GetVessels(Condition))
        Return m_AVLds.AVL_Vessels
    End Function

    ''' <summary>
    ''' Fills AVL_ViewNationalReport with the vessels of the country and their status.
    ''' </summary>
    Public Sub GetNationalReport(ByVal CountryCode As String)
        Fill(m_AVLds.AVL_ViewNationalReport, m_Service.GetNationalReport(CountryCode))
    End Sub

    Private Shared Sub Fill(ByVal Target As DataTable, ByVal Source As DataSet)
        Target.Clear()
        Target.Merge(Source.Tables(0))
    End Sub

End Class
