''' <summary>
''' A Test whose makeCodes gives the HTML5 of its face: the face's text in a paragraph.
''' </summary>
Public Class childOfTest
    Inherits Test

    Private Sub childOfTest_makeCodesEvent(ByVal sender As Object, ByRef returnCodes As System.Collections.ArrayList, ByVal src As String, ByVal fileDir As String, ByRef fileList As System.Collections.ArrayList, ByVal codesType As String) Handles Me.makeCodesEvent
        If codesType.ToUpper <> "HTML5" Then Exit Sub
        If IsNothing(returnCodes) Then returnCodes = New ArrayList
        returnCodes.Add("<p>")
        returnCodes.Add(faceText)
        returnCodes.Add("</p>")
    End Sub

End Class
