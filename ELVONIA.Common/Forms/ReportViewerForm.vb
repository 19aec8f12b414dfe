Namespace Forms

    ''' <summary>
    ''' Shows a report: its title (the table's name) above its rows in a read-only grid.
    ''' </summary>
    Public Class ReportViewerForm
        Inherits Form

        Friend WithEvents lblTitle As New Label()
        Friend WithEvents grdReport As New DataGridView()

        Public Sub New(ByVal Report As DataTable)
            MyBase.New()
            ' The table name is the only title source. A table with an empty TableName gives both
            ' a blank window caption and a blank heading.
            Text = Report.TableName
            ClientSize = New Size(800, 500)
            StartPosition = FormStartPosition.CenterParent

            lblTitle.Text = Report.TableName
            lblTitle.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)
            lblTitle.Dock = DockStyle.Top
            lblTitle.Height = 32

            grdReport.Dock = DockStyle.Fill
            grdReport.ReadOnly = True
            grdReport.AllowUserToAddRows = False
            grdReport.AllowUserToDeleteRows = False
            ' Fill mode sizes columns to share the grid's width rather than to fit their content.
            grdReport.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ' The grid binds through the table's default view, so rows changed in the table after
            ' this line also show in the grid.
            grdReport.DataSource = Report

            Controls.Add(grdReport)
            ' Docking is applied in reverse order of addition. The label, added last, takes the
            ' top 32 pixels first, and the grid fills what remains below it.
            Controls.Add(lblTitle)
        End Sub

    End Class

End Namespace
