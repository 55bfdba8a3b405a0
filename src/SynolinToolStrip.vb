''' <summary>
''' Menu renderer that draws no strip border and paints the image margin WhiteSmoke. Selected items
''' get WhiteSmoke when disabled and light blue when enabled.
''' </summary>
Class SynolinToolStrip
    Inherits ToolStripProfessionalRenderer

    ''' <summary>
    ''' Empty override, so no border is drawn at all.
    ''' </summary>
    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
    End Sub

    Protected Overrides Sub OnRenderImageMargin(ByVal e As ToolStripRenderEventArgs)
        Try
            e.Graphics.FillRectangle(Brushes.WhiteSmoke, e.AffectedBounds)
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
        ' Unselected items get no background from this method.
        If (e.Item.Selected And (Not e.Item.Enabled)) Then

            Dim b As New SolidBrush(Color.WhiteSmoke)
            Try
                e.Graphics.FillRectangle(b, e.Item.ContentRectangle)
            Finally
                b.Dispose()
            End Try
        ElseIf e.Item.Selected Then


            Dim b As New SolidBrush(Color.FromArgb(208, 235, 250))
            Try
                e.Graphics.FillRectangle(b, e.Item.ContentRectangle)
            Finally
                b.Dispose()
            End Try

        End If

    End Sub

End Class
