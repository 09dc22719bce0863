Partial Public Class Form1
    ''' <summary>
    ''' Holds a path relative to Application.StartupPath, with a leading backslash because
    ''' StartupPath has no trailing separator, e.g. "C:\App" + "\Multipage.tif".
    ''' </summary>
    Dim m_strFilePath As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Picture Viewer Routines "

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        ' The typed text is passed to LoadFrame without range checks. CInt rounds half to even, so
        ' "2.5" gives 2, and non-numeric text raises InvalidCastException.
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTop.Click
        txtPageNo.Text = CStr(1)
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' The page is read with CDbl, so fractions survive the step and are rounded only by CInt
        ' below, e.g. "2.5" becomes 1.5, which loads page 2. Values at or below 1 clamp to 1.
        If (CDbl(txtPageNo.Text()) > 1) Then
            txtPageNo.Text = CStr(CDbl(txtPageNo.Text()) - 1)
        Else
            txtPageNo.Text = CStr(1)
        End If

        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim intTotalPage As Integer
        ' The frame count is read from the file on every click rather than from lblTotalPage.
        intTotalPage = PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath)
        ' A page at or past the total clamps to the total, so repeated clicks stay on the last
        ' page.
        If (CDbl(txtPageNo.Text()) < intTotalPage) Then
            txtPageNo.Text = CStr(CDbl(txtPageNo.Text()) + 1)
        Else
            txtPageNo.Text = CStr(intTotalPage)
        End If
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBottom.Click
        Dim intTotalPage As Integer
        intTotalPage = PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath)
        txtPageNo.Text = CStr(intTotalPage)
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdBMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBMP.Click
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "BMP", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.bmp is Completed!")
    End Sub

    Private Sub cmdGIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGIF.Click
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "GIF", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.gif is Completed!")
    End Sub

    Private Sub cmdJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJPG.Click
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "JPG", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.jpg is Completed!")
    End Sub

    Private Sub cmdPNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPNG.Click
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "PNG", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.png is Completed!")
    End Sub

    Private Sub cmdTIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTIF.Click
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "TIF", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.tiff is Completed!")
    End Sub
#End Region
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pages are 1-based here: the first frame is loaded as 1.
        m_strFilePath = "\Multipage.tif"
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, 1)
        ' lblTotalPage is set only here and in Button1_Click.
        lblTotalPage.Text = CStr(PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath))
        txtPageNo.Text = CStr(1)
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        m_strFilePath = "\Multipage.tif"
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, 1)
        lblTotalPage.Text = CStr(PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath))
        txtPageNo.Text = CStr(1)
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub
End Class
