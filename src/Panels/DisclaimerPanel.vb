Namespace Panels

    ''' <summary>
    ''' The disclaimer, shown by a DisclaimerForm laid into this panel, and the button that
    ''' accepts its terms.
    ''' </summary>
    Public Class DisclaimerPanel
        Inherits UserControl

        Public Event TermsAccepted()

        Friend Disclaimer As New DisclaimerForm()
        Friend WithEvents btnAccept As New Button()

        Public Sub New(ByVal DAL As DataAccessLayer)
            MyBase.New()
            Disclaimer.TopLevel = False
            Disclaimer.FormBorderStyle = FormBorderStyle.None
            Disclaimer.Dock = DockStyle.Fill
            btnAccept.Text = "I accept the terms"
            btnAccept.SetBounds(420, 6, 160, 28)
            Disclaimer.Panel1.Controls.Add(btnAccept)
            Controls.Add(Disclaimer)
            Disclaimer.Show()
        End Sub

        Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAccept.Click
            RaiseEvent TermsAccepted()
        End Sub

    End Class

End Namespace
