' Stand-in for the ActiveX picture viewer control and its Windows Forms wrapper
' (AxInterop.PICTUREVIEWERLib). There is no COM or ActiveX here, so this is a plain
' Windows Forms control that does the members Form1 calls through System.Drawing.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows.Forms

Namespace AxPICTUREVIEWERLib

    Public Class AxPictureViewer
        Inherits PictureBox

        Private m_OcxState As AxHost.State

        ' Set by the designer from Form1.resx; the stand-in keeps no state of its own in it.
        Public Property OcxState() As AxHost.State
            Get
                Return m_OcxState
            End Get
            Set(ByVal Value As AxHost.State)
                m_OcxState = Value
            End Set
        End Property

        Public Property ShowBorder() As Boolean
            Get
                Return BorderStyle <> BorderStyle.None
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    BorderStyle = BorderStyle.FixedSingle
                Else
                    BorderStyle = BorderStyle.None
                End If
            End Set
        End Property

        ' Shows page intPage (1-based) of the TIFF file strPath.
        Public Sub LoadFrame(ByVal strPath As String, ByVal intPage As Integer)
            Dim objOld As Image = Image
            Image = ReadFrame(strPath, intPage)
            If Not (objOld Is Nothing) Then objOld.Dispose()
        End Sub

        Public Function GetFrameCount(ByVal strPath As String) As Integer
            ' Opened through a stream so that MONO_IOMAP maps the backslash paths that Form1 builds.
            Using objStream As New FileStream(strPath, FileMode.Open, FileAccess.Read)
                Using objImage As Image = Image.FromStream(objStream)
                    Return objImage.GetFrameCount(FrameDimension.Page)
                End Using
            End Using
        End Function

        ' Scales the page shown to fit the control whole, keeping its proportions.
        Public Sub ZoomToFit()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub

        ' Writes page intPage of strPath to strTarget plus the extension of strFormat.
        Public Sub ExportFrame(ByVal strPath As String, ByVal strTarget As String, ByVal strFormat As String, ByVal intPage As Integer)
            Dim objFormat As ImageFormat
            Dim strExtension As String
            Select Case strFormat
                Case "BMP"
                    objFormat = ImageFormat.Bmp
                    strExtension = ".bmp"
                Case "GIF"
                    objFormat = ImageFormat.Gif
                    strExtension = ".gif"
                Case "JPG"
                    objFormat = ImageFormat.Jpeg
                    strExtension = ".jpg"
                Case "PNG"
                    objFormat = ImageFormat.Png
                    strExtension = ".png"
                Case "TIF"
                    objFormat = ImageFormat.Tiff
                    strExtension = ".tiff"
                Case Else
                    Throw New ArgumentException("Unknown export format: " & strFormat, "strFormat")
            End Select
            Using objFrame As Bitmap = ReadFrame(strPath, intPage)
                objFrame.Save(strTarget & strExtension, objFormat)
            End Using
        End Sub

        ' A copy of one page, so that the file is not held open.
        Private Function ReadFrame(ByVal strPath As String, ByVal intPage As Integer) As Bitmap
            Using objStream As New FileStream(strPath, FileMode.Open, FileAccess.Read)
                Using objImage As Image = Image.FromStream(objStream)
                    objImage.SelectActiveFrame(FrameDimension.Page, intPage - 1)
                    Return New Bitmap(objImage)
                End Using
            End Using
        End Function

    End Class

End Namespace
