Imports TaldaNix
Public Class Form2

    Public Sub New()
        InitializeComponent()
        AddHandler Button1.Click, AddressOf Button1_Click
    End Sub

    ''' <summary>
    ''' Each item, the last included, ends with CRLF; an empty list yields an empty string.
    ''' </summary>
    Public Function getCodes(ByVal txt As ArrayList) As String
        Dim r As String = ""
        Dim r_ As String
        For Each r_ In txt
            r += r_ + vbCrLf
        Next
        Return r
    End Function

End Class
