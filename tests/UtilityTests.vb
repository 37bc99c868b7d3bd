Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' xUnit makes a new instance for each test, so the constructor resets the pictures before every
''' test and Dispose closes the form after it.
''' </summary>
Public Class UtilityTests
    Implements IDisposable

    ''' <summary>
    ''' Kept so that Dispose can close the form even when an assertion fails midway.
    ''' </summary>
    Private form As utility.Form1
    ''' <summary>
    ''' A trailing slash is trimmed so the path equals what the form shows; a backslash is kept.
    ''' </summary>
    Private ReadOnly appPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    Private ReadOnly img As String = Path.Combine(appPath, "img")

    ''' <summary>
    ''' Returns the last line of the named program's log two folders above the test output, that is,
    ''' the arguments of the latest call, which the tests compare with what the form should have
    ''' passed.
    ''' </summary>
    Private Shared Function LastCall(program As String) As String
        Return File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin", "stubs", program & ".log")).Last
    End Function

    Private Function Start() As utility.Form1
        form = utility.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    ' A 10 x 12 picture as the user would choose it.
    Private Shared Function ChosenPicture() As String
        ' The path ends in .jpg so the form takes it as a picture.
        Dim chosen = Path.ChangeExtension(Path.GetTempFileName(), ".jpg")
        ' The 10 x 12 size sets it apart from the shipped 100 x 70 and 442 x 76 pictures.
        Using picture As New Bitmap(10, 12)
            picture.Save(chosen, Imaging.ImageFormat.Jpeg)
        End Using
        Return chosen
    End Function

    ' Puts the shipped blank pictures back, whatever a test changed.
    Public Sub New()
        ' The side pictures come from blank.jpg and the header and footer from blank_h.jpg, which
        ' give the sizes checked at start.
        For Each name In {"left.jpg", "right.jpg"}
            File.Copy(Path.Combine(img, "blank.jpg"), Path.Combine(img, name), True)
        Next
        For Each name In {"header.jpg", "footer.jpg"}
            File.Copy(Path.Combine(img, "blank_h.jpg"), Path.Combine(img, name), True)
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsPicturesAndSetsDateFormatAndTimeZone()
        Using boxes As New MessageBoxes
            Dim f = Start()
            Assert.Equal(New Size(442, 76), f.pbheader.Image.Size)
            Assert.Equal(New Size(442, 76), f.pbfooter.Image.Size)
            Assert.Equal(New Size(100, 70), f.pbleft.Image.Size)
            Assert.Equal(New Size(100, 70), f.pbright.Image.Size)
            Assert.Equal(appPath, f.txtdatapath.Text)
            Assert.Equal("dd-MM-yyyy", Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", ""))
            Assert.Equal("/s India Standard Time", LastCall("tzutil"))
            ' File ACLs are Windows': under Mono the grant fails with the code's own message.
            Assert.Equal({"File Setting Error."}, boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithAPictureMissing_StopsTheLoad()
        Dim errors As New List(Of Exception)
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        ' left.jpg is missing, so Load throws; Application.ThreadException receives that error
        ' instead of the test, and the steps after it in Load never run, leaving the picture and
        ' data path empty.
        File.Delete(Path.Combine(img, "left.jpg"))
        AddHandler Application.ThreadException, handler
        Try
            Using boxes As New MessageBoxes
                Dim f = Start()
                Assert.IsAssignableFrom(Of IOException)(errors.Single)
                Assert.Null(f.pbleft.Image)
                Assert.Equal("", f.txtdatapath.Text)
            End Using
        Finally
            ' The handler is removed and left.jpg copied back, without overwrite since it was
            ' deleted, so later tests start whole.
            RemoveHandler Application.ThreadException, handler
            File.Copy(Path.Combine(img, "blank.jpg"), Path.Combine(img, "left.jpg"))
        End Try
    End Sub

    <Fact>
    Public Sub SetDateAndTimeZone_ReportsBoth()
        Using boxes As New MessageBoxes
            Dim f = Start()
            boxes.Seen.Clear()
            f.Button3.PerformClick()
            Assert.Equal({"Date format set successfully.", "Time Zone set successfully."}, boxes.Seen)
            Assert.Equal("/s India Standard Time", LastCall("tzutil"))
        End Using
    End Sub

    <Fact>
    Public Sub SetFilePermission_EndsInTheCodesErrorUnderMono()
        Using boxes As New MessageBoxes
            Dim f = Start()
            boxes.Seen.Clear()
            f.Button1.PerformClick()
            Assert.Equal({"Err"}, boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub InstallReportViewer_RunsMsiexecBehindTheWaitForm()
        Using boxes As New MessageBoxes
            Dim f = Start()
            ' The installer path is built from this folder.
            f.txtdatapath.Text = "D:\setup"
            boxes.Seen.Clear()
            f.Button4.PerformClick()
            Assert.Equal("/i D:\setup\CRRuntime_32bit_13_0_20.msi /qb", LastCall("msiexec"))
            Assert.Equal({"Crystal Report Viewer Installation Complete."}, boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ChooseInstallerFolder_TakesTheChoiceAndKeepsThePathOnCancel()
        Using boxes As New MessageBoxes
            Dim f = Start()
            ' The dialog's path is preset; on Cancel the text box keeps the earlier choice.
            f.FolderBrowserDialog1.SelectedPath = img
            f.Button5.PerformClick()
            Assert.Equal(img, f.txtdatapath.Text)
            boxes.Answer = DialogResult.Cancel
            f.FolderBrowserDialog1.SelectedPath = appPath
            f.Button5.PerformClick()
            Assert.Equal(img, f.txtdatapath.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePictures_CopiesTheChosenFileIntoImgAndShowsIt()
        Dim chosen = ChosenPicture()
        Using boxes As New MessageBoxes(fileName:=chosen)
            Dim f = Start()
            ' Each tuple holds a change button, its picture box and the file in img it overwrites.
            For Each change In {(f.Button9, f.pbheader, "header.jpg"), (f.Button10, f.pbfooter, "footer.jpg"),
                                (f.Button6, f.pbleft, "left.jpg"), (f.Button8, f.pbright, "right.jpg")}
                change.Item1.PerformClick()
                Assert.Equal(File.ReadAllBytes(chosen), File.ReadAllBytes(Path.Combine(img, change.Item3)))
                Assert.Equal(New Size(10, 12), change.Item2.Image.Size)
            Next
            ' A cancelled choice leaves the picture.
            boxes.Answer = DialogResult.Cancel
            ' header.jpg is reset on disk, yet after a cancelled choice the box still shows 10 x
            ' 12, so nothing was reloaded.
            File.Copy(Path.Combine(img, "blank_h.jpg"), Path.Combine(img, "header.jpg"), True)
            f.Button9.PerformClick()
            Assert.Equal(New Size(10, 12), f.pbheader.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveLinks_PutBackTheBlankPictureOnlyWhenConfirmed()
        Dim chosen = ChosenPicture()
        ' Two prompts per link, No then Yes, give the eight prompts checked at the end.
        Using boxes As New MessageBoxes(DialogResult.No)
            Dim f = Start()
            boxes.Seen.Clear()
            Dim links = {(f.LinkLabel1, f.pbleft, "left.jpg", "blank.jpg"), (f.LinkLabel2, f.pbright, "right.jpg", "blank.jpg"),
                         (f.LinkLabel3, f.pbheader, "header.jpg", "blank_h.jpg"), (f.LinkLabel4, f.pbfooter, "footer.jpg", "blank_h.jpg")}
            For Each link In links
                ' The chosen picture is put in place first, so the No case shows the file
                ' untouched.
                File.Copy(chosen, Path.Combine(img, link.Item3), True)
                boxes.Answer = DialogResult.No
                Click(link.Item1)
                Assert.Equal(File.ReadAllBytes(chosen), File.ReadAllBytes(Path.Combine(img, link.Item3)))
                boxes.Answer = DialogResult.Yes
                Click(link.Item1)
                Assert.Equal(File.ReadAllBytes(Path.Combine(img, link.Item4)), File.ReadAllBytes(Path.Combine(img, link.Item3)))
                ' After Yes, the box is reloaded with the blank picture of that slot.
                Assert.Equal(Image.FromFile(Path.Combine(img, link.Item4)).Size, link.Item2.Image.Size)
            Next
            Assert.Equal(Enumerable.Repeat("Do You Want To Remove?", 8), boxes.Seen)
        End Using
    End Sub

    ' A click on a link label, as the user's click raises it.
    Public Shared Sub Click(link As LinkLabel)
        ' OnLinkClicked is protected; its first link area stands for the whole label.
        Dim raise = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        raise.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' form stays Nothing in a test that never started the form.
        If form IsNot Nothing Then form.Close()
    End Sub
End Class
