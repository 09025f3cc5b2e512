''' <summary>
''' Test form for the controls Test1 and ChildOfTest1. On load it sets tooltips and opens Form2. A
''' blank-area click shows Test1's face in PictureBox1, a PictureBox1 click toggles
''' Test1.faceAutoPaint and shows the new value in the title, and a ChildOfTest1 click shows its
''' HTML5 codes.
''' </summary>
Public Class Form1

    Public Sub New()
        InitializeComponent()
        ' Form1_Click has no Handles clause, so this AddHandler is what makes blank-area clicks
        ' draw the face.
        AddHandler Me.Click, AddressOf Form1_Click
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(Me, "Click me!")
        ToolTip1.SetToolTip(Test1, "我继承自SolmeRen")
        ToolTip1.SetToolTip(PictureBox1, "单击窗体空白处，把Test1表面图片画到我上面来！")
        My.Forms.Form2.Show()

    End Sub

    ''' <summary>
    ''' A click on the form's blank area draws Test1's face onto PictureBox1.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' face starts as Nothing, and PictureBox1 gets whatever it holds after makeFace, so a face
        ' left unset clears the box.
        Dim face As Bitmap = Nothing
        Test1.makeFace(face)
        PictureBox1.Image = face

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        Test1.faceAutoPaint = Not Test1.faceAutoPaint
        Me.Text = Test1.faceAutoPaint.ToString

    End Sub

    Private Sub Test1_makeFaceEvent(ByVal sender As Object, ByRef faceBMP As System.Drawing.Bitmap) Handles Test1.makeFaceEvent

    End Sub

    Private Sub ChildOfTest1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChildOfTest1.Click

        Dim codes As New ArrayList
        ChildOfTest1.makeCodes(codes, "", "", Nothing, "HTML5")
        Dim r As String = ""
        Dim code As String
        For Each code In codes
            r += code
        Next
        MessageBox.Show(r)
    End Sub
End Class
