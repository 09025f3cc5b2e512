<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives real WinForms forms, and the assembly attribute above runs the tests one at a
''' time because they share Application.OpenForms and the message loop.
''' </summary>
Public Class ProgramTests

    ''' <summary>
    ''' Raises a control's Click, as a user's click on it does.
    ''' </summary>
    Private Shared Sub ClickOn(ByVal target As Control)
        ' OnClick is protected on Control, so reflection with the NonPublic and Instance flags
        ' reaches it. Invoking it raises the control's Click handlers without any mouse input.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TheStartShowsForm1WhichOpensForm2WithSupernovaInImgTag1()
        Dim app As New Global.TestTaldaNixOfWA.My.MyApplication
        Dim shown As Image = Nothing
        Dim mainForms = 0
        ' app.Run blocks until its forms close. This WinForms timer ticks on the UI thread inside
        ' that loop, so after 200 ms it can inspect the forms and then close them.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' The timer is stopped first so that a second tick cannot fire
                                   ' while the forms are being closed.
                                   timer.Stop()
                                   Dim form2 = Application.OpenForms.OfType(Of Form2)().Single()
                                   shown = form2.ImgTag1.PictureBox1.Image
                                   mainForms = Application.OpenForms.OfType(Of Form1)().Count()
                                   form2.Close()
                                   Application.OpenForms.OfType(Of Form1)().Single().Close()
                               End Sub
        timer.Start()

        app.Run(New String() {})

        ' The values were captured inside the tick because the forms are already closed by the
        ' time Run returns.
        Assert.Equal(1, mainForms)
        Assert.NotNull(shown)
        ' Only the size is compared, as evidence that the shown image is the Supernova resource.
        Assert.Equal(Global.TestTaldaNixOfWA.My.Resources.Resources.Supernova.Size, shown.Size)
    End Sub

    <Fact>
    Public Sub ClickingForm1DrawsTest1sFaceIntoPictureBox1()
        Using form As New Form1
            form.Show()
            ClickOn(form)

            Dim face = CType(form.PictureBox1.Image, Bitmap)
            Assert.Equal(form.Test1.Size, face.Size)
            ' The bottom-right pixel must match Test1's back colour. For example, a 100×50 Test1
            ' gives a 100×50 bitmap whose pixel (99, 49) is checked.
            Assert.Equal(form.Test1.BackColor.ToArgb(), face.GetPixel(face.Width - 1, face.Height - 1).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ClickingPictureBox1FlipsFaceAutoPaintAndShowsItInTheTitle()
        Using form As New Form1
            form.Show()
            ClickOn(form.PictureBox1)

            Assert.False(form.Test1.faceAutoPaint)
            Assert.Equal("False", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChildOfTestGivesItsFaceTextAsHtml5AndNothingForAnotherType()
        Using child As New childOfTest
            Dim codes As ArrayList = Nothing
            ' The handler creates the list when it is Nothing, and the lowercase "html5" still
            ' matches because the handler compares with ToUpper.
            child.makeCodes(codes, "", "", Nothing, "html5")
            Assert.Equal("<p>Author：Contoso Studio</p>", String.Join("", codes.ToArray()))

            Dim other As ArrayList = Nothing
            child.makeCodes(other, "", "", Nothing, "XAML")
            ' "XAML" fails the HTML5 check, so the handler exits before creating a list and other
            ' stays Nothing.
            Assert.Null(other)
        End Using
    End Sub

    ''' <summary>
    ''' Presses Form2's Button1 and answers its SaveFileDialog1 with a page in a fresh folder, accepted or cancelled; returns the page.
    ''' </summary>
    Private Shared Function GetHtml5Codes(ByVal accept As Boolean) As String
        ' A random folder under the temp path keeps each run's files apart, so the cancel test can
        ' expect an empty folder.
        Dim page = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName, "page.html")
        Using form As New Form2
            form.Show()
            form.SaveFileDialog1.FileName = page
            ' The timer polls every 200 ms until a form with Modal set is open, then answers it.
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                       If dialog Is Nothing Then Exit Sub
                                       timer.Stop()
                                       If accept Then dialog.AcceptButton.PerformClick() Else dialog.CancelButton.PerformClick()
                                   End Sub
            timer.Start()
            form.Button1.PerformClick()
            ' Disposal happens only after PerformClick returns, that is, once the dialog has been
            ' answered.
            timer.Dispose()
        End Using
        Return page
    End Function

    <Fact>
    Public Sub GetHtml5CodesSavesThePageWithItsImageBesideIt()
        Dim page = GetHtml5Codes(True)

        Assert.Equal("<img src=""imgTag1.bmp"" />" & vbCrLf, IO.File.ReadAllText(page))
        Using picture = Image.FromFile(IO.Path.Combine(IO.Path.GetDirectoryName(page), "imgTag1.bmp"))
            Assert.True(picture.Width > 0)
        End Using
    End Sub

    <Fact>
    Public Sub CancellingGetHtml5CodesWritesNothing()
        Dim page = GetHtml5Codes(False)

        ' Cancelling must leave the fresh folder empty, with neither the page nor the bitmap
        ' written.
        Assert.Empty(IO.Directory.GetFileSystemEntries(IO.Path.GetDirectoryName(page)))
    End Sub

End Class
