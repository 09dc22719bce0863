' One test for each job of Form1, pressing its buttons as a user would.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly m_Form As WindowsApplication1.Form1
    Private ReadOnly m_strCopiedFile As String
    Private ReadOnly m_Timer As New Timer

    Public Sub New()
        ' Under dotnet test Application.StartupPath is the test host's folder: Form1 reads
        ' Multipage.tif there, so the file is put there for the test's time.
        Dim strFile As String = Path.Combine(Application.StartupPath, "Multipage.tif")
        If Not File.Exists(strFile) Then
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Multipage.tif"), strFile)
            m_strCopiedFile = strFile
        End If
        m_Form = New WindowsApplication1.Form1
        m_Form.Show()
        ' Closes each message box that a click opens.
        m_Timer.Interval = 200
        AddHandler m_Timer.Tick, AddressOf CloseMessageBoxes
        m_Timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
        m_Form.Dispose()
        If Not m_strCopiedFile Is Nothing Then File.Delete(m_strCopiedFile)
    End Sub

    ' The pages of the shipped Multipage.tif are red, lime and blue: the page whose channel is
    ' strong at the image's centre, or 0.
    Private Shared Function PageOf(ByVal objImage As Image) As Integer
        Dim objPixel As Color = CType(objImage, Bitmap).GetPixel(objImage.Width \ 2, objImage.Height \ 2)
        Return Array.IndexOf(New Boolean() {objPixel.R > 128, objPixel.G > 128, objPixel.B > 128}, True) + 1
    End Function

    Private Sub AssertPage(ByVal intPage As Integer)
        Assert.Equal(CStr(intPage), m_Form.txtPageNo.Text)
        Assert.Equal(intPage, PageOf(m_Form.PictureViewer1.Image))
    End Sub

    <Fact()> Public Sub StartShowsFirstPageAndCount()
        AssertPage(1)
        Assert.Equal("3", m_Form.lblTotalPage.Text)
    End Sub

    <Fact()> Public Sub LoadDefaultGoesBackToFirstPage()
        m_Form.cmdBottom.PerformClick()
        m_Form.Button1.PerformClick()
        AssertPage(1)
        Assert.Equal("3", m_Form.lblTotalPage.Text)
    End Sub

    <Fact()> Public Sub GoShowsTypedPage()
        m_Form.txtPageNo.Text = "2"
        m_Form.cmdGo.PerformClick()
        AssertPage(2)
        ' Text that is no page is refused, and the page shown stays.
        m_Form.txtPageNo.Text = "abc"
        m_Form.cmdGo.PerformClick()
        Assert.Equal(2, PageOf(m_Form.PictureViewer1.Image))
    End Sub

    <Fact()> Public Sub TopShowsFirstPage()
        m_Form.cmdBottom.PerformClick()
        m_Form.cmdTop.PerformClick()
        AssertPage(1)
    End Sub

    <Fact()> Public Sub PrevStepsBackAndStaysAtFirst()
        m_Form.cmdBottom.PerformClick()
        m_Form.cmdPrev.PerformClick()
        AssertPage(2)
        m_Form.cmdPrev.PerformClick()
        m_Form.cmdPrev.PerformClick()
        AssertPage(1)
        m_Form.txtPageNo.Text = ""
        m_Form.cmdPrev.PerformClick()
        Assert.Equal(1, PageOf(m_Form.PictureViewer1.Image))
        ' A fraction is read as GO reads it: "1.4" is page 1, which stays.
        m_Form.txtPageNo.Text = "1.4"
        m_Form.cmdPrev.PerformClick()
        AssertPage(1)
    End Sub

    <Fact()> Public Sub NextStepsOnAndStaysAtLast()
        m_Form.cmdNext.PerformClick()
        AssertPage(2)
        m_Form.cmdNext.PerformClick()
        m_Form.cmdNext.PerformClick()
        AssertPage(3)
        m_Form.txtPageNo.Text = "abc"
        m_Form.cmdNext.PerformClick()
        Assert.Equal(3, PageOf(m_Form.PictureViewer1.Image))
        m_Form.txtPageNo.Text = "2.6"
        m_Form.cmdNext.PerformClick()
        AssertPage(3)
    End Sub

    <Fact()> Public Sub BottomShowsLastPage()
        m_Form.cmdBottom.PerformClick()
        AssertPage(3)
    End Sub

    <Fact()> Public Sub ExportWritesCurrentPageInEachFormat()
        Dim strOldDirectory As String = Environment.CurrentDirectory
        Dim strDirectory As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDirectory)
        Try
            Environment.CurrentDirectory = strDirectory
            ' A page that the file lacks is refused: nothing is written.
            m_Form.txtPageNo.Text = "9"
            m_Form.cmdBMP.PerformClick()
            Assert.Empty(Directory.GetFiles(strDirectory))
            m_Form.txtPageNo.Text = "1"
            m_Form.cmdNext.PerformClick()
            Dim objCases(,) As Object = {{m_Form.cmdBMP, ".bmp", ImageFormat.Bmp}, {m_Form.cmdGIF, ".gif", ImageFormat.Gif}, _
                {m_Form.cmdJPG, ".jpg", ImageFormat.Jpeg}, {m_Form.cmdPNG, ".png", ImageFormat.Png}, {m_Form.cmdTIF, ".tiff", ImageFormat.Tiff}}
            For i As Integer = 0 To objCases.GetUpperBound(0)
                CType(objCases(i, 0), Button).PerformClick()
                ' Save takes the name literally: on Linux this is one file in the working folder.
                Using objImage As Image = Image.FromFile("c:\Renrelix_ExportFrame" & CStr(objCases(i, 1)))
                    Assert.Equal(CType(objCases(i, 2), ImageFormat).Guid, objImage.RawFormat.Guid)
                    Assert.Equal(2, PageOf(objImage))
                End Using
            Next
        Finally
            Environment.CurrentDirectory = strOldDirectory
            Directory.Delete(strDirectory, True)
        End Try
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each objForm As Form In New ArrayList(Application.OpenForms)
            If Not objForm Is m_Form Then objForm.Close()
        Next
    End Sub
End Class
