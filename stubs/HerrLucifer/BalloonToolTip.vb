' STAND-IN: a small replacement for HerrLucifer's BalloonToolTip control, which no package
' serves. It holds only the members the ELVONIA AVL Browser calls, and shows the title and
' text beside the target control through a plain ToolTip; the icon arguments are accepted
' and not drawn.

Public Enum PopUpAlign
    TopLeft
    TopRight
    BottomLeft
    BottomRight
End Enum

Public Enum IconSize
    Small
    Large
End Enum

Public Class BalloonToolTip

    Public Class TipColors
        Public TextForeColor As Color = SystemColors.InfoText
        Public TipBackColor As Color = SystemColors.Info
        Public TitleForeColor As Color = SystemColors.InfoText
    End Class

    Private ReadOnly m_Tip As New ToolTip()

    Public Property Font() As Font = SystemFonts.DefaultFont
    Public Property TipColor() As New TipColors()

    ''' <summary>
    ''' Shows Title and Text at TargetControl for Seconds seconds.
    ''' </summary>
    Public Sub PopUp(ByVal Title As String, ByVal Text As String, ByVal TargetControl As Control, ByVal Alignment As PopUpAlign, _
                     ByVal IconFile As String, ByVal IconIndex As Byte, ByVal Size As IconSize, _
                     ByVal BorderWidth As Integer, ByVal Seconds As Integer, ByVal MaxWidth As Integer, ByVal Delay As Integer)
        m_Tip.ToolTipTitle = Title
        m_Tip.ForeColor = TipColor.TextForeColor
        m_Tip.BackColor = TipColor.TipBackColor
        Dim X As Integer = If(Alignment = PopUpAlign.TopRight OrElse Alignment = PopUpAlign.BottomRight, TargetControl.Width, 0)
        Dim Y As Integer = If(Alignment = PopUpAlign.BottomLeft OrElse Alignment = PopUpAlign.BottomRight, TargetControl.Height, 0)
        m_Tip.Show(Text, TargetControl, X, Y, Seconds * 1000)
    End Sub

End Class
