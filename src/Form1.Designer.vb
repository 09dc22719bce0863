Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPageNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents cmdTop As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdBottom As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBMP As System.Windows.Forms.Button
    Friend WithEvents cmdGIF As System.Windows.Forms.Button
    Friend WithEvents cmdJPG As System.Windows.Forms.Button
    Friend WithEvents cmdPNG As System.Windows.Forms.Button
    Friend WithEvents cmdTIF As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureViewer1 As AxPICTUREVIEWERLib.AxPictureViewer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotalPage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPageNo = New System.Windows.Forms.TextBox
        Me.cmdGo = New System.Windows.Forms.Button
        Me.cmdTop = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdBottom = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdTIF = New System.Windows.Forms.Button
        Me.cmdPNG = New System.Windows.Forms.Button
        Me.cmdJPG = New System.Windows.Forms.Button
        Me.cmdGIF = New System.Windows.Forms.Button
        Me.cmdBMP = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PictureViewer1 = New AxPICTUREVIEWERLib.AxPictureViewer
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(568, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 48)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Load Default Multipage TIFF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(600, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total Page:"
        '
        'lblTotalPage
        '
        Me.lblTotalPage.AutoSize = True
        Me.lblTotalPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPage.Location = New System.Drawing.Point(680, 64)
        Me.lblTotalPage.Name = "lblTotalPage"
        Me.lblTotalPage.Size = New System.Drawing.Size(11, 16)
        Me.lblTotalPage.TabIndex = 3
        Me.lblTotalPage.Text = "0"
        Me.lblTotalPage.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(600, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Page No.:"
        '
        'txtPageNo
        '
        Me.txtPageNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageNo.ForeColor = System.Drawing.Color.Red
        Me.txtPageNo.Location = New System.Drawing.Point(656, 88)
        Me.txtPageNo.Name = "txtPageNo"
        Me.txtPageNo.Size = New System.Drawing.Size(32, 20)
        Me.txtPageNo.TabIndex = 5
        Me.txtPageNo.Text = "1"
        Me.txtPageNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdGo
        '
        Me.cmdGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGo.Location = New System.Drawing.Point(696, 88)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(32, 24)
        Me.cmdGo.TabIndex = 6
        Me.cmdGo.Text = "GO"
        '
        'cmdTop
        '
        Me.cmdTop.Location = New System.Drawing.Point(600, 120)
        Me.cmdTop.Name = "cmdTop"
        Me.cmdTop.Size = New System.Drawing.Size(32, 32)
        Me.cmdTop.TabIndex = 7
        Me.cmdTop.Text = "|<-"
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(632, 120)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(32, 32)
        Me.cmdPrev.TabIndex = 8
        Me.cmdPrev.Text = "<-"
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(664, 120)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(32, 32)
        Me.cmdNext.TabIndex = 9
        Me.cmdNext.Text = "->"
        '
        'cmdBottom
        '
        Me.cmdBottom.Location = New System.Drawing.Point(696, 120)
        Me.cmdBottom.Name = "cmdBottom"
        Me.cmdBottom.Size = New System.Drawing.Size(32, 32)
        Me.cmdBottom.TabIndex = 10
        Me.cmdBottom.Text = "->|"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdTIF)
        Me.GroupBox1.Controls.Add(Me.cmdPNG)
        Me.GroupBox1.Controls.Add(Me.cmdJPG)
        Me.GroupBox1.Controls.Add(Me.cmdGIF)
        Me.GroupBox1.Controls.Add(Me.cmdBMP)
        Me.GroupBox1.Location = New System.Drawing.Point(584, 448)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 232)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Export Current Page to"
        '
        'cmdTIF
        '
        Me.cmdTIF.Location = New System.Drawing.Point(16, 184)
        Me.cmdTIF.Name = "cmdTIF"
        Me.cmdTIF.Size = New System.Drawing.Size(136, 32)
        Me.cmdTIF.TabIndex = 4
        Me.cmdTIF.Text = "TIF"
        '
        'cmdPNG
        '
        Me.cmdPNG.Location = New System.Drawing.Point(16, 144)
        Me.cmdPNG.Name = "cmdPNG"
        Me.cmdPNG.Size = New System.Drawing.Size(136, 32)
        Me.cmdPNG.TabIndex = 3
        Me.cmdPNG.Text = "PNG"
        '
        'cmdJPG
        '
        Me.cmdJPG.Location = New System.Drawing.Point(16, 104)
        Me.cmdJPG.Name = "cmdJPG"
        Me.cmdJPG.Size = New System.Drawing.Size(136, 32)
        Me.cmdJPG.TabIndex = 2
        Me.cmdJPG.Text = "JPG"
        '
        'cmdGIF
        '
        Me.cmdGIF.Location = New System.Drawing.Point(16, 64)
        Me.cmdGIF.Name = "cmdGIF"
        Me.cmdGIF.Size = New System.Drawing.Size(136, 32)
        Me.cmdGIF.TabIndex = 1
        Me.cmdGIF.Text = "GIF"
        '
        'cmdBMP
        '
        Me.cmdBMP.Location = New System.Drawing.Point(16, 24)
        Me.cmdBMP.Name = "cmdBMP"
        Me.cmdBMP.Size = New System.Drawing.Size(136, 32)
        Me.cmdBMP.TabIndex = 0
        Me.cmdBMP.Text = "BMP"
        '
        'PictureViewer1
        '
        Me.PictureViewer1.Location = New System.Drawing.Point(8, 8)
        Me.PictureViewer1.Name = "PictureViewer1"
        Me.PictureViewer1.OcxState = CType(resources.GetObject("PictureViewer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PictureViewer1.Size = New System.Drawing.Size(552, 680)
        Me.PictureViewer1.TabIndex = 12
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 694)
        Me.Controls.Add(Me.PictureViewer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdBottom)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdTop)
        Me.Controls.Add(Me.cmdGo)
        Me.Controls.Add(Me.txtPageNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTotalPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
