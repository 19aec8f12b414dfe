' STAND-IN for the ELVONIA AVL web service, written from the calls of the browser's client
' proxy. Its web methods work on AVLData.xml beside this file: users, updates and vessels.
Imports System.Globalization
Imports System.Web.Services

<WebService([Namespace]:="http://elvonia.example/AVL/")> _
Public Class AVLWebService
    Inherits WebService

    Private Function LoadData() As DataSet
        Dim Data As New DataSet()
        Data.ReadXml(Server.MapPath("AVLData.xml"))
        Return Data
    End Function

    ''' <summary>
    ''' The user whose name and password match, or Nothing.
    ''' </summary>
    <WebMethod()> _
    Public Function AuthenticateUser(ByVal UserName As String, ByVal Password As String) As User
        For Each Row As DataRow In LoadData().Tables("User").Rows
            If String.Equals(Row("UserName"), UserName, StringComparison.OrdinalIgnoreCase) AndAlso Row("Password").Equals(Password) Then
                Dim AuthUser As New User()
                AuthUser.UserName = Row("UserName")
                AuthUser.CountryCode = Row("CountryCode")
                AuthUser.CountryEng = Row("CountryEng")
                AuthUser.UserTypeEng = Row("UserTypeEng")
                AuthUser.IdUserType = [Enum].Parse(GetType(RootUserTypes), Row("IdUserType"))
                Return AuthUser
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The newest update above Version, or Nothing. It is compulsory when any update above
    ''' Version is.
    ''' </summary>
    <WebMethod()> _
    Public Function GetAVLUpdates(ByVal Version As String) As AVL_Update
        Dim Newest As AVL_Update = Nothing
        Dim AnyCompulsory As Boolean = False
        Dim CallerVersion As New Version(Version)
        For Each Row As DataRow In LoadData().Tables("Update").Rows
            Dim RowVersion As New Version(Row("VersionNumber"))
            If RowVersion > CallerVersion Then
                AnyCompulsory = AnyCompulsory Or Boolean.Parse(Row("IsCompulsory"))
                If Newest Is Nothing OrElse RowVersion > New Version(Newest.VersionNumber) Then
                    Newest = New AVL_Update()
                    Newest.VersionNumber = Row("VersionNumber")
                    Newest.SubmissionDate = ParseDate(Row("SubmissionDate"))
                    Newest.TitleEng = Row("TitleEng")
                    Newest.Url = Row("Url")
                End If
            End If
        Next
        If Not Newest Is Nothing Then Newest.IsCompulsory = AnyCompulsory
        Return Newest
    End Function

    ''' <summary>
    ''' The vessels that match Condition, a DataTable.Select filter; all of them when it is empty.
    ''' </summary>
    <WebMethod()> _
    Public Function GetVessels(ByVal Condition As String) As DataSet
        Dim Vessels As DataTable = LoadData().Tables("Vessel")
        Dim Result As DataTable = Vessels.Clone()
        Result.TableName = "AVL_Vessels"
        For Each Row As DataRow In Vessels.Select(Condition, "VesselName")
            Result.ImportRow(Row)
        Next
        Return Wrap(Result)
    End Function

    ''' <summary>
    ''' The vessels of one flag country with their authorisation status on today's date.
    ''' </summary>
    <WebMethod()> _
    Public Function GetNationalReport(ByVal CountryCode As String) As DataSet
        Dim Vessels As DataTable = LoadData().Tables("Vessel")
        Dim Report As DataTable = Vessels.Clone()
        Report.TableName = "AVL_ViewNationalReport"
        Report.Columns.Add("Status")
        For Each Row As DataRow In Vessels.Rows
            If Row("FlagCountry").Equals(CountryCode) Then
                Dim Target As DataRow = Report.Rows.Add(Row.ItemArray)
                Dim AuthorisedFrom As Date = ParseDate(Row("AuthorisedFrom"))
                Dim AuthorisedTo As Date = ParseDate(Row("AuthorisedTo"))
                If Date.Today < AuthorisedFrom Then
                    Target("Status") = "Not yet authorised"
                ElseIf Date.Today > AuthorisedTo Then
                    Target("Status") = "Authorisation expired"
                Else
                    Target("Status") = "Authorised"
                End If
            End If
        Next
        Return Wrap(Report)
    End Function

    ''' <summary>
    ''' A date of the data file, written yyyy-MM-dd.
    ''' </summary>
    Private Shared Function ParseDate(ByVal Value As String) As Date
        Return Date.ParseExact(Value, "yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Wrap(ByVal Table As DataTable) As DataSet
        Table.AcceptChanges()
        Dim Result As New DataSet("AVLds")
        Result.Tables.Add(Table)
        Return Result
    End Function

End Class

Public Class User
    Public UserName As String
    Public CountryCode As String
    Public CountryEng As String
    Public UserTypeEng As String
    Public IdUserType As RootUserTypes
End Class

Public Enum RootUserTypes
    GUEST
    EDITOR
    NATIONAL_REP
End Enum

Public Class AVL_Update
    Public VersionNumber As String
    Public SubmissionDate As Date
    Public TitleEng As String
    Public Url As String
    Public IsCompulsory As Boolean
End Class
