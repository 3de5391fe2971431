' Stand-in for the Dynamic Web TWAIN scanner control (AxDYNAMICWEBTWAINCTRLLib.AxDynamicWebTwain),
' which drives a scanner this machine lacks. Its "paper" is the image files in a folder: the one
' named by the SCANNER_DIR environment variable, else ~/Scans; Change Source (SelectSource) picks
' another. AcquireImage takes the files in name order as the scanned pages.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports BitMiracle.LibTiff.Classic

Namespace AxDYNAMICWEBTWAINCTRLLib

    Public Class AxDynamicWebTwain
        Inherits Control
        Implements ISupportInitialize

        Public Event OnPostTransfer As EventHandler
        Public Event OnPostAllTransfers As EventHandler

        ' The chosen source is kept while the program runs, as a scanner driver keeps it.
        Private Shared sourceFolder As String = If(Environment.GetEnvironmentVariable("SCANNER_DIR"), Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Scans"))
        Private Shared ReadOnly pageExtensions As String() = {".bmp", ".gif", ".jpeg", ".jpg", ".png", ".tif", ".tiff"}
        Private ReadOnly pages As New List(Of Bitmap)
        Private sourceOpen As Boolean

        Public Property OcxState() As AxHost.State
        Public Property Unit() As Integer
        Public Property Resolution() As Integer = 300
        Public Property IfDisableSourceAfterAcquire() As Boolean
        Public Property XferCount() As Integer = -1
        Public Property IfAutoFeed() As Boolean
        Public Property IfShowUI() As Boolean
        ''' <summary>0 black and white, 1 gray, 2 colour.</summary>
        Public Property PixelType() As Integer = 2
        Public Property IfFeederEnabled() As Boolean
        Public Property IfDuplexEnabled() As Boolean
        Public ReadOnly Property ErrorString() As String = String.Empty

        Public ReadOnly Property DefaultSourceName() As String
            Get
                Return sourceFolder
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Lets the user pick the folder that serves as the scanner.</summary>
        Public Sub SelectSource()
            Using dialog As New FolderBrowserDialog With {.SelectedPath = sourceFolder}
                If dialog.ShowDialog() = DialogResult.OK Then sourceFolder = dialog.SelectedPath
            End Using
        End Sub

        Public Sub OpenSource()
            sourceOpen = True
        End Sub

        ''' <summary>The scan area in Unit (inches): not applied, the pages are taken at their own size.</summary>
        Public Sub SetImageLayout(ByVal left As Single, ByVal top As Single, ByVal right As Single, ByVal bottom As Single)
        End Sub

        ''' <summary>
        ''' Takes the pages from the source folder (XferCount of them, -1 for all), raising
        ''' OnPostTransfer for each and OnPostAllTransfers at the end.
        ''' </summary>
        Public Sub AcquireImage()
            If Not sourceOpen OrElse Not Directory.Exists(sourceFolder) Then
                _ErrorString = "The source is not available: " & sourceFolder
                Exit Sub
            End If
            Dim files As List(Of String) = Directory.GetFiles(sourceFolder).Where(Function(f) pageExtensions.Contains(Path.GetExtension(f).ToLowerInvariant())).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()
            If XferCount >= 0 Then files = files.Take(XferCount).ToList()
            If files.Count = 0 Then
                _ErrorString = "There is no paper in the source."
                Exit Sub
            End If
            For Each pageFile As String In files
                Dim page As Bitmap
                Using stream As New MemoryStream(File.ReadAllBytes(pageFile)), img As Image = Image.FromStream(stream)
                    page = New Bitmap(img)
                End Using
                ' With the scanner's own dialog the page keeps its colours, as that dialog chooses them.
                If Not IfShowUI AndAlso PixelType < 2 Then ToPixelType(page, PixelType)
                page.SetResolution(Resolution, Resolution)
                pages.Add(page)
                RaiseEvent OnPostTransfer(Me, EventArgs.Empty)
            Next
            _ErrorString = "Successful."
            If IfDisableSourceAfterAcquire Then sourceOpen = False
            RaiseEvent OnPostAllTransfers(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Turns a page gray (1) or black and white (0).</summary>
        Private Shared Sub ToPixelType(ByVal page As Bitmap, ByVal type As Integer)
            Dim area As New Rectangle(0, 0, page.Width, page.Height)
            Dim data As BitmapData = page.LockBits(area, ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
            Dim pixels(data.Stride * page.Height - 1) As Byte
            Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
            For i As Integer = 0 To pixels.Length - 4 Step 4
                Dim level As Integer = (pixels(i + 2) * 299 + pixels(i + 1) * 587 + pixels(i) * 114) \ 1000
                If type = 0 Then level = If(level < 128, 0, 255)
                pixels(i) = CByte(level)
                pixels(i + 1) = CByte(level)
                pixels(i + 2) = CByte(level)
            Next
            Runtime.InteropServices.Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
            page.UnlockBits(data)
        End Sub

        ''' <summary>Writes every page taken so far into one multi-page RGB TIFF.</summary>
        Public Sub SaveAllAsMultiPageTIFF(ByVal fileName As String)
            Using stream As FileStream = File.Create(fileName), tif As Tiff = Tiff.ClientOpen(fileName, "w", stream, New TiffStream())
                For number As Integer = 0 To pages.Count - 1
                    Dim page As Bitmap = pages(number)
                    tif.SetField(TiffTag.IMAGEWIDTH, page.Width)
                    tif.SetField(TiffTag.IMAGELENGTH, page.Height)
                    tif.SetField(TiffTag.SAMPLESPERPIXEL, 3)
                    tif.SetField(TiffTag.BITSPERSAMPLE, 8)
                    tif.SetField(TiffTag.PHOTOMETRIC, Photometric.RGB)
                    tif.SetField(TiffTag.PLANARCONFIG, PlanarConfig.CONTIG)
                    tif.SetField(TiffTag.COMPRESSION, Compression.LZW)
                    tif.SetField(TiffTag.ROWSPERSTRIP, 16)
                    tif.SetField(TiffTag.XRESOLUTION, page.HorizontalResolution)
                    tif.SetField(TiffTag.YRESOLUTION, page.VerticalResolution)
                    tif.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH)
                    tif.SetField(TiffTag.SUBFILETYPE, FileType.PAGE)
                    tif.SetField(TiffTag.PAGENUMBER, number, pages.Count)
                    Dim data As BitmapData = page.LockBits(New Rectangle(0, 0, page.Width, page.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
                    Dim pixels(data.Stride * page.Height - 1) As Byte
                    Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
                    page.UnlockBits(data)
                    Dim row(page.Width * 3 - 1) As Byte
                    For y As Integer = 0 To page.Height - 1
                        For x As Integer = 0 To page.Width - 1
                            Dim i As Integer = y * data.Stride + x * 4
                            row(x * 3) = pixels(i + 2)
                            row(x * 3 + 1) = pixels(i + 1)
                            row(x * 3 + 2) = pixels(i)
                        Next
                        tif.WriteScanline(row, y)
                    Next
                    tif.WriteDirectory()
                Next
            End Using
        End Sub

        Public Sub RemoveAllImages()
            pages.Clear()
        End Sub
    End Class

End Namespace
