''' <summary>
''' The national status report: the vessels of the signed-in user's country with their
''' authorisation status, as AVL_ViewNationalReport holds them.
''' </summary>
Public Class rptNationalReport
    Inherits DataTable

    Public Sub New(ByVal NationalReport As DataTable)
        MyBase.New("National Status Report")
        Load(NationalReport.CreateDataReader())
    End Sub

End Class
