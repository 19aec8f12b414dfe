Namespace Panels

    ''' <summary>
    ''' Vessel search criteria: part of the name, flag country and radio call sign.
    ''' </summary>
    Public Class AVLVesselSearchPanel
        Inherits UserControl

        Public Event RequestVesselSearch(ByVal Condition As String, ByVal TargetDataset As DataSet, ByVal FiltersTable As DataTable)

        Private m_DAL As DataAccessLayer

        Friend WithEvents txtVesselName As New TextBox()
        Friend WithEvents txtFlagCountry As New TextBox()
        Friend WithEvents txtRadioCallSign As New TextBox()
        Friend WithEvents btnSearch As New Button()

        Public Sub New(ByVal DAL As DataAccessLayer)
            MyBase.New()
            m_DAL = DAL
            AddField("Vessel name (part)", txtVesselName, 100)
            AddField("Flag country (code)", txtFlagCountry, 135)
            AddField("Radio call sign", txtRadioCallSign, 170)
            btnSearch.Text = "Search"
            btnSearch.SetBounds(450, 205, 100, 28)
            Controls.Add(btnSearch)
        End Sub

        Private Sub AddField(ByVal Caption As String, ByVal Field As TextBox, ByVal Top As Integer)
            Dim lblCaption As New Label()
            lblCaption.Text = Caption
            lblCaption.SetBounds(300, Top, 140, 23)
            Field.SetBounds(450, Top, 200, 23)
            Controls.Add(lblCaption)
            Controls.Add(Field)
        End Sub

        Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
            Dim Filters As New DataTable("Filters")
            Filters.Columns.Add("Criterion")
            Filters.Columns.Add("Value")
            Dim Terms As New List(Of String)
            If txtVesselName.Text.Trim() <> "" Then
                Terms.Add("VesselName LIKE '%" & Quote(txtVesselName.Text.Trim()) & "%'")
                Filters.Rows.Add("Vessel name contains", txtVesselName.Text.Trim())
            End If
            If txtFlagCountry.Text.Trim() <> "" Then
                Terms.Add("FlagCountry = '" & Quote(txtFlagCountry.Text.Trim()) & "'")
                Filters.Rows.Add("Flag country", txtFlagCountry.Text.Trim())
            End If
            If txtRadioCallSign.Text.Trim() <> "" Then
                Terms.Add("RadioCallSign = '" & Quote(txtRadioCallSign.Text.Trim()) & "'")
                Filters.Rows.Add("Radio call sign", txtRadioCallSign.Text.Trim())
            End If
            If Terms.Count = 0 Then
                Filters.Rows.Add("All vessels", "")
            End If
            RaiseEvent RequestVesselSearch(String.Join(" AND ", Terms.ToArray()), m_DAL.m_AVLds, Filters)
        End Sub

        Private Shared Function Quote(ByVal Value As String) As String
            Return Value.Replace("'", "''")
        End Function

    End Class

End Namespace
