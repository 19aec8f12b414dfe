Namespace Panels

    ''' <summary>
    ''' The vessels that match a search, with the criteria used.
    ''' </summary>
    Public Class AVLVesselsGridPanel
        Inherits UserControl

        ''' <summary>
        ''' This panel does not change what is shown itself. It only raises this event when Refine
        ''' search is clicked, and whoever handles it decides what to show.
        ''' </summary>
        Public Event RequestSearchRefine()

        Private m_DAL As DataAccessLayer

        Friend WithEvents lblCriteria As New Label()
        Friend WithEvents lblCount As New Label()
        Friend WithEvents grdVessels As New DataGridView()
        Friend WithEvents btnRefine As New Button()

        Public Sub New(ByVal DAL As DataAccessLayer)
            MyBase.New()
            m_DAL = DAL
            Dim pnlTop As New Panel()
            pnlTop.Dock = DockStyle.Top
            pnlTop.Height = 60
            lblCriteria.SetBounds(5, 5, 700, 50)
            lblCount.SetBounds(710, 5, 150, 23)
            btnRefine.Text = "Refine search"
            btnRefine.SetBounds(870, 5, 120, 28)
            pnlTop.Controls.AddRange(New Control() {lblCriteria, lblCount, btnRefine})
            grdVessels.Dock = DockStyle.Fill
            grdVessels.ReadOnly = True
            grdVessels.AllowUserToAddRows = False
            grdVessels.AllowUserToDeleteRows = False
            Controls.Add(grdVessels)
            ' The top panel is added after the grid so that it docks first and takes the 60-pixel
            ' band, leaving the grid to fill the rest.
            Controls.Add(pnlTop)
        End Sub

        ''' <summary>
        ''' The criteria of the search, one row of Criterion and Value each, shown above the grid.
        ''' </summary>
        Public Property FiltersDT() As DataTable
            Get
                Return m_FiltersDT
            End Get
            Set(ByVal Value As DataTable)
                ' The table is kept as given, not copied, and the label is built only here. Rows
                ' added to the table later do not show until the property is set again.
                m_FiltersDT = Value
                Dim Criteria As New List(Of String)
                For Each Filter As DataRow In Value.Rows
                    ' Criterion and Value are joined by a space and trimmed, so the All vessels
                    ' row with its empty Value shows without a trailing blank. For example, the
                    ' rows (Vessel name contains, mar) and (Flag country, ITA) give "Criteria:
                    ' Vessel name contains mar; Flag country ITA".
                    Criteria.Add((Filter("Criterion") & " " & Filter("Value")).Trim())
                Next
                lblCriteria.Text = "Criteria: " & String.Join("; ", Criteria.ToArray())
            End Set
        End Property
        Private m_FiltersDT As DataTable

        ''' <summary>
        ''' Lists the vessels that match Condition.
        ''' </summary>
        Public Sub SetQueryParams(ByVal Condition As String)
            Try
                ' SearchVessels clears and refills the data layer's AVL_Vessels and returns that
                ' same table, so the grid stays bound to one object across searches.
                Dim Vessels As DataTable = m_DAL.SearchVessels(Condition)
                grdVessels.DataSource = Vessels
                ' When the search throws, the message box is shown and both the grid and the count
                ' keep showing the previous search.
                lblCount.Text = Vessels.Rows.Count & " vessel(s) found"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Vessel search")
            End Try
        End Sub

        Private Sub btnRefine_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefine.Click
            RaiseEvent RequestSearchRefine()
        End Sub

    End Class

End Namespace
