Partial Public Class Test

    ''' <summary>
    ''' The text that the face shows; childOfTest puts it into its HTML5 too.
    ''' </summary>
    Friend Const faceText As String = "Author：Contoso Studio"

    ''' <summary>
    ''' The base gets the new face back only through this ByRef argument, so it must be assigned.
    ''' </summary>
    Private Sub Test_makeFaceEvent(ByVal sender As Object, ByRef faceBMP As Bitmap) Handles Me.makeFaceEvent
        faceBMP = New Bitmap(Width, Height)
        Dim G As Graphics = Graphics.FromImage(faceBMP)

        G.Clear(BackColor)

        Using faceBrush As New SolidBrush(ForeColor)
            G.DrawString(faceText, Font, faceBrush, New PointF(0, 0))
        End Using

        G.Dispose()
    End Sub

End Class
