Namespace Controls

    ''' <summary>
    ''' A panel that draws a caption strip of CaptionHeight pixels across its top.
    ''' </summary>
    Public Class RankPanel
        Inherits Panel

        Public Property Caption() As String = ""
        Public Property CaptionColor() As Color = SystemColors.ActiveCaption
        Public Property CaptionFont() As Font = SystemFonts.CaptionFont
        ''' <summary>
        ''' Height in pixels of the strip OnPaint fills from the top edge. The text is always drawn
        ''' at the fixed offset 2,1, so it is not centred in a taller strip.
        ''' </summary>
        Public Property CaptionHeight() As Integer = 18

        Public Property Rank() As Integer
        Public Property DataTarget() As String = ""
        Public Property FieldsLogicConnector() As String
        Public Property CollectionsLogicConnector() As String

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The strip is painted after the base paint, so it covers whatever the base drew in
            ' that band. A new brush is made and disposed on each paint.
            Using CaptionBrush As New SolidBrush(CaptionColor)
                e.Graphics.FillRectangle(CaptionBrush, 0, 0, Width, CaptionHeight)
            End Using
            ' The caption is always white, whatever CaptionColor is. It is not clipped to the
            ' strip, so a font taller than CaptionHeight runs below it.
            e.Graphics.DrawString(Caption, CaptionFont, Brushes.White, 2, 1)
        End Sub

    End Class

End Namespace
