''' <summary>
''' The DataSet the browser fills from the web service: the vessels found by a search and the
''' national status report of the signed-in user's country.
''' </summary>
Public Class AVLds
    Inherits DataSet

    Public ReadOnly AVL_Vessels As New DataTable("AVL_Vessels")
    Public ReadOnly AVL_ViewNationalReport As New DataTable("AVL_ViewNationalReport")

    Public Sub New()
        MyBase.New("AVLds")
        Tables.Add(AVL_Vessels)
        Tables.Add(AVL_ViewNationalReport)
    End Sub

End Class
