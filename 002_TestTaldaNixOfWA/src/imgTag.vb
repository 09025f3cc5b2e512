''' <summary>
''' Answers its own makeCodesEvent for an HTML5 request in any letter case, but only when
''' PictureBox1 holds an image. It appends an img tag for src + "imgTag1.bmp", saves the image under
''' that name in fileDir, and returns that path as fileList's only entry.
''' </summary>
Public Class imgTag

    Private Sub imgTag_makeCodesEvent(ByVal sender As Object, ByRef returnCodes As System.Collections.ArrayList, ByVal src As String, ByVal fileDir As String, ByRef fileList As System.Collections.ArrayList, ByVal codesType As String) Handles Me.makeCodesEvent
        If IsNothing(PictureBox1) Then Exit Sub
        If IsNothing(PictureBox1.Image) Then Exit Sub
        If codesType.ToUpper <> "HTML5" Then Exit Sub
        If IsNothing(returnCodes) Then returnCodes = New ArrayList
        returnCodes.Add("<img src=""" + src + "imgTag1.bmp"" />")
        ' The separator is added only when missing, so on Windows "out" and "out\" both give
        ' "out\imgTag1.bmp".
        If Not (fileDir.Last = IO.Path.DirectorySeparatorChar) Then fileDir += IO.Path.DirectorySeparatorChar
        Dim f As String = fileDir + "imgTag1.bmp"
        Me.PictureBox1.Image.Save(f)
        fileList = New ArrayList
        fileList.Add(f)

    End Sub

End Class
