Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELVONIA_SERVER

    ''' <summary>
    ''' SOAP client of the ELVONIA AVL web service. Its address is the ELVONIA_SERVER.AVLWebService
    ''' setting of app.config.
    ''' </summary>
    <WebServiceBinding(Name:="AVLWebServiceSoap", [Namespace]:="http://elvonia.example/AVL/")> _
    Public Class AVLWebService
        Inherits SoapHttpClientProtocol

        ' Read before any proxy is built: under Mono, building one in a secondary AppDomain empties AppSettings.
        Private Shared ReadOnly m_Url As String = System.Configuration.ConfigurationManager.AppSettings("ELVONIA_SERVER.AVLWebService")

        Public Sub New()
            MyBase.New()
            ' Every proxy copies the address that m_Url read once when the class was first used. A
            ' later change to the setting is not picked up by new proxies.
            Me.Url = m_Url
        End Sub

        <SoapDocumentMethod("http://elvonia.example/AVL/AuthenticateUser")> _
        Public Function AuthenticateUser(ByVal UserName As String, ByVal Password As String) As User
            ' Invoke sends the SOAP request for the action named above and returns the response
            ' values in order, with element 0 being the return value. A refusal that the service
            ' returns as Nothing therefore reaches Login as Nothing.
            Return CType(Me.Invoke("AuthenticateUser", New Object() {UserName, Password})(0), User)
        End Function

        <SoapDocumentMethod("http://elvonia.example/AVL/GetAVLUpdates")> _
        Public Function GetAVLUpdates(ByVal Version As String) As AVL_Update
            ' The version goes as text. The data layer passes the result through unchanged, and
            ' Nothing means there is no newer update.
            Return CType(Me.Invoke("GetAVLUpdates", New Object() {Version})(0), AVL_Update)
        End Function

        <SoapDocumentMethod("http://elvonia.example/AVL/GetVessels")> _
        Public Function GetVessels(ByVal Condition As String) As DataSet
            ' The condition is passed on unchanged for the service to apply. DataAccessLayer.Fill
            ' then merges the first table of the returned DataSet into AVL_Vessels.
            Return CType(Me.Invoke("GetVessels", New Object() {Condition})(0), DataSet)
        End Function

        <SoapDocumentMethod("http://elvonia.example/AVL/GetNationalReport")> _
        Public Function GetNationalReport(ByVal CountryCode As String) As DataSet
            Return CType(Me.Invoke("GetNationalReport", New Object() {CountryCode})(0), DataSet)
        End Function

    End Class

    ''' <summary>
    ''' Response elements are matched to these public fields by name in this namespace. A field
    ''' whose name has no matching element is left at its default.
    ''' </summary>
    <XmlType([Namespace]:="http://elvonia.example/AVL/")> _
    Public Class User
        Public UserName As String
        Public CountryCode As String
        Public CountryEng As String
        Public UserTypeEng As String
        ''' <summary>
        ''' The enum is read from its member name as text. The XmlSerializer rejects a name other
        ''' than GUEST, EDITOR or NATIONAL_REP, which fails the whole call.
        ''' </summary>
        Public IdUserType As RootUserTypes
    End Class

    <XmlType([Namespace]:="http://elvonia.example/AVL/")> _
    Public Enum RootUserTypes
        GUEST
        EDITOR
        NATIONAL_REP
    End Enum

    <XmlType([Namespace]:="http://elvonia.example/AVL/")> _
    Public Class AVL_Update
        Public VersionNumber As String
        Public SubmissionDate As Date
        Public TitleEng As String
        Public Url As String
        Public IsCompulsory As Boolean
    End Class

End Namespace
