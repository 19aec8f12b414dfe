Partial Class DisclaimerForm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rtfDisclaimer As System.Windows.Forms.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rtfDisclaimer = New System.Windows.Forms.RichTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'rtfDisclaimer
        '
        Me.rtfDisclaimer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfDisclaimer.Location = New System.Drawing.Point(0, 0)
        Me.rtfDisclaimer.Name = "rtfDisclaimer"
        Me.rtfDisclaimer.ReadOnly = True
        Me.rtfDisclaimer.Size = New System.Drawing.Size(1018, 741)
        Me.rtfDisclaimer.TabIndex = 0
        Me.rtfDisclaimer.Text = "RichTextBox1"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 701)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1018, 40)
        Me.Panel1.TabIndex = 1
        '
        'DisclaimerForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 741)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rtfDisclaimer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DisclaimerForm"
        Me.Text = "DisclaimerForm"
        Me.ResumeLayout(False)

    End Sub

End Class
