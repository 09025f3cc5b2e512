' Button1, wired in the constructor, asks for a file name and collects the HTML5 codes of each
' SolmeRen control on Form2 into one list. Each control gets the chosen file's folder as fileDir
' and an empty src, so files are referenced by bare name beside the saved page. getCodes then
' joins the list for the file.
Imports TaldaNix
Public Class Form2

    Public Sub New()
        InitializeComponent()
        AddHandler Button1.Click, AddressOf Button1_Click
    End Sub

    ''' <summary>
    ''' Saves the HTML5 codes of the SolmeRen controls to the chosen file; their files go beside it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim fileDir As String = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
        Dim codes As New ArrayList
        For Each c As Control In Controls
            If TypeOf c Is SolmeRen Then
                Dim fileList As ArrayList = Nothing
                CType(c, SolmeRen).makeCodes(codes, "", fileDir, fileList, "HTML5")
            End If
        Next
        IO.File.WriteAllText(SaveFileDialog1.FileName, getCodes(codes))

    End Sub

    Public Function getCodes(ByVal codes As ArrayList) As String
        Dim r As String = ""
        Dim code As String
        For Each code In codes
            ' Each code ends with CRLF, so codes "<a>" and "<b>" give "<a>" CRLF "<b>" CRLF, and
            ' an empty list gives an empty string.
            r += code + vbCrLf
        Next
        Return r
    End Function

End Class
