' Shows one page at a time of a multipage TIFF stored in the startup folder, and exports the shown
' page to a fixed file as BMP, GIF, JPG, PNG or TIF. Every handler builds the full path by
' appending m_strFilePath to Application.StartupPath, so that field must be set first, as Load
' does. The page number lives only as text in txtPageNo. Navigation buttons rewrite that text,
' then load the page, fit it to the view and turn the border off. Handlers that read a typed page
' first pass it through IsPageNoValid, which reads the page count from the file again on each
' call.
Partial Public Class Form1
    ''' <summary>
    ''' Path relative to the startup folder, beginning with a backslash; set by Load and Button1,
    ''' read by every handler.
    ''' </summary>
    Dim m_strFilePath As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Picture Viewer Routines "

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        ' Text that is no page of the file is refused. CInt rounds half to even, so "2.5" gives 2.
        If Not IsPageNoValid() Then Exit Sub
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        ' Every load is followed by this fit and the border switch, so each page is shown the same
        ' way whatever the earlier zoom was.
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTop.Click
        ' Top writes its own page number, so it skips IsPageNoValid and loads page 1 without
        ' consulting the page count.
        txtPageNo.Text = "1"
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' The page is read with CInt, as GO reads it, so "2.5" is page 2 and steps back to page 1.
        ' Page 1 stays at 1.
        If Not IsPageNoValid() Then Exit Sub
        If (CInt(txtPageNo.Text()) > 1) Then
            ' For example "3" becomes "2".
            txtPageNo.Text = CStr(CInt(txtPageNo.Text()) - 1)
        Else
            txtPageNo.Text = "1"
        End If

        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim intTotalPage As Integer
        If Not IsPageNoValid() Then Exit Sub
        ' The total is read here again after IsPageNoValid has read it, so each click reads the
        ' count twice.
        intTotalPage = PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath)
        ' The last page stays at the total, so repeated clicks stay on the last page.
        If (CInt(txtPageNo.Text()) < intTotalPage) Then
            txtPageNo.Text = CStr(CInt(txtPageNo.Text()) + 1)
        Else
            txtPageNo.Text = CStr(intTotalPage)
        End If
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBottom.Click
        Dim intTotalPage As Integer
        ' Bottom skips IsPageNoValid because it overwrites whatever the box held; a bad typed
        ' value is simply replaced by the total.
        intTotalPage = PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath)
        txtPageNo.Text = CStr(intTotalPage)
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, CInt(txtPageNo.Text()))
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub cmdBMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBMP.Click
        If Not IsPageNoValid() Then Exit Sub
        ' The target name has no extension; the format goes in a separate argument, and only the
        ' message names an extension. The message shows once the call returns, with no result
        ' checked.
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "BMP", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.bmp is Completed!")
    End Sub

    Private Sub cmdGIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGIF.Click
        If Not IsPageNoValid() Then Exit Sub
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "GIF", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.gif is Completed!")
    End Sub

    Private Sub cmdJPG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJPG.Click
        If Not IsPageNoValid() Then Exit Sub
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "JPG", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.jpg is Completed!")
    End Sub

    Private Sub cmdPNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPNG.Click
        If Not IsPageNoValid() Then Exit Sub
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "PNG", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.png is Completed!")
    End Sub

    Private Sub cmdTIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTIF.Click
        If Not IsPageNoValid() Then Exit Sub
        PictureViewer1.ExportFrame(Application.StartupPath + m_strFilePath, "c:\Renrelix_ExportFrame", "TIF", CInt(txtPageNo.Text()))
        MsgBox("Export c:\Renrelix_ExportFrame.tiff is Completed!")
    End Sub

    ' True when txtPageNo holds a number from 1 to the file's page count; else tells the user.
    Private Function IsPageNoValid() As Boolean
        Dim intTotalPage As Integer
        intTotalPage = PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath)
        ' The range test uses CDbl while callers use CInt, so with 5 pages "4.5" passes and loads
        ' page 4, while "0.6" fails even though CInt would give 1. AndAlso keeps CDbl from running
        ' on text that is not numeric.
        If IsNumeric(txtPageNo.Text()) AndAlso CDbl(txtPageNo.Text()) >= 1 AndAlso CDbl(txtPageNo.Text()) <= intTotalPage Then
            Return True
        End If
        ' On failure the box keeps its text and no page loads, since every caller exits.
        MsgBox("Page No. must be a number from 1 to " + CStr(intTotalPage) + "!")
        Return False
    End Function
#End Region
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The leading backslash is what joins this name to StartupPath, which has no trailing
        ' separator, so "C:\App" becomes "C:\App\Multipage.tif".
        m_strFilePath = "\Multipage.tif"
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, 1)
        ' The label is filled only here and in Button1; navigation reads the count from the file
        ' again instead of from this label.
        lblTotalPage.Text = CStr(PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath))
        txtPageNo.Text = "1"
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        m_strFilePath = "\Multipage.tif"
        ' This repeats Load step for step, so it returns the view to page 1 and refreshes the
        ' total label.
        PictureViewer1.LoadFrame(Application.StartupPath + m_strFilePath, 1)
        lblTotalPage.Text = CStr(PictureViewer1.GetFrameCount(Application.StartupPath + m_strFilePath))
        txtPageNo.Text = "1"
        PictureViewer1.ZoomToFit()
        PictureViewer1.ShowBorder = False
    End Sub
End Class
