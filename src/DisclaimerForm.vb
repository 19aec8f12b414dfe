Imports ELVONIA.Common.Services


Public Class DisclaimerForm

	''' <summary>
	''' InitializeComponent must run before LoadFile, because rtfDisclaimer is only created there.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Load Disclaimer
		rtfDisclaimer.LoadFile(EmbeddedResourceCache.GetResourceToStream("Disclaimer_MC_rev3.rtf", System.Reflection.Assembly.GetAssembly(Me.GetType())), RichTextBoxStreamType.RichText)

	End Sub

    Private Sub rtfDisclaimer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtfDisclaimer.TextChanged

    End Sub
End Class
