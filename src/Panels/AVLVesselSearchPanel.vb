Namespace Panels

    ''' <summary>
    ''' Vessel search criteria: part of the name, flag country and radio call sign.
    ''' </summary>
    Public Class AVLVesselSearchPanel
        Inherits UserControl

        ''' <summary>
        ''' Condition is a DataTable.Select filter, or the empty string when no field is filled.
        ''' TargetDataset is the data layer's AVLds. FiltersTable has one Criterion/Value row per
        ''' filled field, or a single All vessels row.
        ''' </summary>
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

        ''' <summary>
        ''' Each field is a label at x 300 and a box at x 450 on the same row. The callers place
        ''' rows 35 pixels apart, starting at 100.
        ''' </summary>
        Private Sub AddField(ByVal Caption As String, ByVal Field As TextBox, ByVal Top As Integer)
            Dim lblCaption As New Label()
            lblCaption.Text = Caption
            lblCaption.SetBounds(300, Top, 140, 23)
            Field.SetBounds(450, Top, 200, 23)
            Controls.Add(lblCaption)
            Controls.Add(Field)
        End Sub

        Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
            ' A new Filters table is built on every click, so a receiver that keeps it never sees
            ' a later search change it.
            Dim Filters As New DataTable("Filters")
            Filters.Columns.Add("Criterion")
            Filters.Columns.Add("Value")
            Dim Terms As New List(Of String)
            AddCriterion(Terms, Filters, "Vessel name contains", txtVesselName, "VesselName LIKE '%{0}%'")
            AddCriterion(Terms, Filters, "Flag country", txtFlagCountry, "FlagCountry = '{0}'")
            AddCriterion(Terms, Filters, "Radio call sign", txtRadioCallSign, "RadioCallSign = '{0}'")
            ' The condition stays the empty string here, which DataTable.Select treats as no
            ' filter at all.
            If Terms.Count = 0 Then
                Filters.Rows.Add("All vessels", "")
            End If
            ' Terms are joined with AND in field order. For example, name mar and country ITA
            ' give: VesselName LIKE '%mar%' AND FlagCountry = 'ITA'.
            RaiseEvent RequestVesselSearch(String.Join(" AND ", Terms.ToArray()), m_DAL.m_AVLds, Filters)
        End Sub

        ''' <summary>
        ''' Adds the field's value, if any, to the condition (quoted, quotes doubled) and to the filters.
        ''' </summary>
        Private Shared Sub AddCriterion(ByVal Terms As List(Of String), ByVal Filters As DataTable, ByVal Criterion As String, ByVal Field As TextBox, ByVal Term As String)
            ' Only surrounding blanks are removed. The trimmed text, not the escaped one, goes
            ' into Filters for display.
            Dim Value As String = Field.Text.Trim()
            If Value <> "" Then
                ' Doubling single quotes keeps the value inside its quoted literal, so l'alb
                ' becomes VesselName LIKE '%l''alb%'. The characters % and * are not escaped, so
                ' in the LIKE term they still act as wildcards.
                Terms.Add(String.Format(Term, Value.Replace("'", "''")))
                Filters.Rows.Add(Criterion, Value)
            End If
        End Sub

    End Class

End Namespace
