Partial Public Class Test

    ''' <summary>
    ''' The base gets the new face back only through this ByRef argument, so it must be assigned.
    ''' </summary>
    Private Sub Test_makeFaceEvent(ByVal sender As Object, ByRef faceBMP As Bitmap) Handles Me.makeFaceEvent
        faceBMP = New Bitmap(Width, Height)
        Dim G As Graphics = Nothing
        G = Graphics.FromImage(faceBMP)

        G.Clear(BackColor)

        G.DrawString("Author：Contoso Studio", Font, New SolidBrush(ForeColor), New PointF(0, 0))

        G = Nothing
    End Sub

End Class
