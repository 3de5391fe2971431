''' <summary>Opening, paging, viewing, selecting and saving images.</summary>
Public Class ImageTests
    ''' <summary>
    ''' Every picture this class writes goes into the folder from Ui.NewFolder, so the files are
    ''' named only inside it.
    ''' </summary>
    Private ReadOnly folder As String = Ui.NewFolder()

    ''' <summary>A page with a black square in its top left corner.</summary>
    Private Function MarkedPage(ByVal width As Integer, ByVal height As Integer) As String
        ' The name depends only on the width. MarkedPage(1600, 400) and MarkedPage(1600, 1600)
        ' write the same file in one folder, and the later call replaces it.
        Dim fileName As String = Path.Combine(folder, "marked" & width & ".png")
        Using page As New Bitmap(width, height), g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            ' The 100×100 black square at the origin is the marker the other tests read. A pixel
            ' at (10, 10) is black only while that corner is still at the top left.
            g.FillRectangle(Brushes.Black, 0, 0, 100, 100)
            page.Save(fileName)
        End Using
        Return fileName
    End Function

    Public Sub OpenImageDoublesANarrowPictureAndShowsItsSize()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, MarkedPage(700, 300))
        ' The viewer's bitmap is expected doubled, 700×300 giving 1400×600. The status text, with
        ' two spaces after each colon, still reports the file's own 700×300.
        Assert.Equal(1400, window.En1.BitmapWidth)
        Assert.Equal(600, window.En1.BitmapHeight)
        Assert.Equal("Width :  700 Height :  300", window.statuslabel.Text)
        Assert.Equal("Page  1 of  1", window.Label1.Text)
        ' AutoFit is expected on straight after an open.
        Assert.True(window.En1.AutoFit)
    End Sub

    Public Sub ResampleBoundsOfOpenAndOfTheScan()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, MarkedPage(1400, 300))
        ' A width of exactly 1400 comes through unchanged, so the doubling applies only to widths
        ' strictly below 1400.
        Assert.Equal(1400, window.En1.BitmapWidth)
        ' The scan is doubled below 1400 and halved above 4000, after the doubling.
        For Each size As Integer() In {New Integer() {1300, 2600}, New Integer() {5000, 2500}}
            ' The test writes the scan to otheroptions/scan.tif beside the program, then calls
            ' LoadScan. For 1300: it is below 1400, so it doubles to 2600, which is not above
            ' 4000. For 5000: it is not doubled, and being above 4000 it halves to 2500.
            Ui.MakeTiff(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "scan.tif"), MarkedPage(size(0), 200))
            window.LoadScan()
            Assert.Equal(size(1), window.En1.BitmapWidth)
        Next
    End Sub

    Public Sub AnUnreadableFileShowsItsErrorAndKeepsThePicture()
        Dim window As Form1 = Ui.MainWindow()
        ' The width is read before the bad open, so the check compares against whatever picture
        ' the window already held.
        Dim before As Integer = window.En1.BitmapWidth
        Dim broken As String = Path.Combine(folder, "broken.png")
        ' The file has a .png name but text content, so it fails on reading, not on its extension.
        File.WriteAllText(broken, "not a picture")
        ' The text Ui.Answer returns for the OK box must be non-empty.
        Dim message As String = Ui.Answer("OK", Sub() Ui.OpenImage(window, broken))
        Assert.False(String.IsNullOrEmpty(message))
        Assert.Equal(before, window.En1.BitmapWidth)
        ' The page count is expected to stay at 1 after the failed open.
        Assert.Equal(1, ProgramSettings.maxpages)
    End Sub

    Public Sub NextAndPreviousPageThroughATiff()
        Dim window As Form1 = Ui.MainWindow()
        ' The three widths are 1500, 1600 and 1700. All are at least 1400 and at most 4000, so
        ' each is kept as is and the width alone shows which page is in view.
        Dim tiff As String = Ui.MakeTiff(Path.Combine(folder, "three.tif"), MarkedPage(1500, 200), MarkedPage(1600, 200), MarkedPage(1700, 200))
        Ui.OpenImage(window, tiff)
        Assert.Equal("Page  1 of  3", window.Label1.Text)
        Assert.Equal(1500, window.En1.BitmapWidth)
        window.ToolStripButton4.PerformClick()
        Assert.Equal("Page  2 of  3", window.Label1.Text)
        Assert.Equal(1600, window.En1.BitmapWidth)
        window.ToolStripButton4.PerformClick()
        ' From page 2, two clicks reach page 3 and then stay there. Next page is expected to stop
        ' at the last page, not wrap around.
        window.ToolStripButton4.PerformClick()
        Assert.Equal("Page  3 of  3", window.Label1.Text)
        Assert.Equal(1700, window.En1.BitmapWidth)
        For count As Integer = 1 To 3
            ' Three Previous clicks from page 3: two reach page 1, and the third is expected to
            ' leave it there.
            window.ToolStripButton5.PerformClick()
        Next
        Assert.Equal("Page  1 of  3", window.Label1.Text)
        Assert.Equal(1500, window.En1.BitmapWidth)
    End Sub

    Public Sub FitZoomAndRotate()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, MarkedPage(1600, 400))
        ' The client size is taken once, before any button, so every expected zoom comes from the
        ' same view.
        Dim view As Size = window.En1.ClientSize
        window.ToolStripButton7.PerformClick()
        ' Fit width is expected to give view width / 1600 as a percentage, compared to 3 decimal
        ' places.
        Assert.Equal(view.Width / 1600 * 100, window.En1.Zoom, 3)
        window.ToolStripButton6.PerformClick()
        ' Fit whole takes the smaller ratio. An 800×600 view gives min(0.5, 1.5) × 100 = 50.
        Dim fitted As Double = Math.Min(view.Width / 1600, view.Height / 400) * 100
        Assert.Equal(fitted, window.En1.Zoom, 3)
        window.ToolStripButton10.PerformClick()
        ' Zoom in multiplies by 1.5 and turns AutoFit off. The two Zoom out clicks then divide by
        ' 1.5 each: fitted × 1.5 / 1.5 / 1.5 = fitted / 1.5.
        Assert.Equal(fitted * 1.5, window.En1.Zoom, 3)
        Assert.False(window.En1.AutoFit)
        window.ToolStripButton11.PerformClick()
        window.ToolStripButton11.PerformClick()
        Assert.Equal(fitted / 1.5, window.En1.Zoom, 3)
        ' The limits: no zoom in past 2000, no zoom out below 10.
        window.En1.Zoom = 2001
        window.ToolStripButton10.PerformClick()
        ' 2001 is already past the limit, so Zoom in must leave it unchanged. Likewise 9 is below
        ' 10, so Zoom out leaves it.
        Assert.Equal(2001, window.En1.Zoom)
        window.En1.Zoom = 9
        window.ToolStripButton11.PerformClick()
        Assert.Equal(9, window.En1.Zoom)
        ' Rotate Left takes the top left corner to the bottom left, Rotate Right back again.
        window.ToolStripButton8.PerformClick()
        Using turned As Bitmap = Ui.Shown(window)
            Assert.Equal(New Size(400, 1600), turned.Size)
            ' After the turn the picture is 400×1600. The square now lies at y 1500 to 1599, so
            ' (10, 1590) is black (R = 0), while (10, 10) is white (R = 255).
            Assert.Equal(0, turned.GetPixel(10, 1590).R)
            Assert.Equal(255, turned.GetPixel(10, 10).R)
        End Using
        window.ToolStripButton9.PerformClick()
        Using back As Bitmap = Ui.Shown(window)
            Assert.Equal(New Size(1600, 400), back.Size)
            Assert.Equal(0, back.GetPixel(10, 10).R)
        End Using
    End Sub

    Public Sub DragSelectsThenCopyCropAndCancel()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, MarkedPage(1600, 1600))
        ' The drag spans 200×100, which the copied picture is checked against within 2 pixels.
        Ui.Drag(window, New Point(8, 8), New Point(208, 108))
        Assert.True(window.En1.Selected)
        Ui.Pump(300)
        ' The right button opens the selection menu.
        Dim inside As Point = window.En1.PointToScreen(New Point(100, 100))
        ' xdotool moves the real pointer to the screen point and clicks button 3, the right
        ' button.
        Ui.Run("xdotool", "mousemove " & inside.X & " " & inside.Y & " click 3")
        Assert.True(Ui.WaitUntil(Function() window.cmenu1.Visible, 5))
        window.cmenu1.Close()
        window.CopySelectionToClipboardToolStripMenuItem.PerformClick()
        Dim pasted As String = Path.Combine(folder, "pasted.png")
        ' sh runs xclip so the shell's redirect writes the clipboard's PNG into the file. The
        ' single quotes keep the path one word.
        Ui.Run("sh", "-c ""xclip -selection clipboard -t image/png -o > '" & pasted & "'""")
        Dim copied As Image = Image.FromFile(pasted)
        Assert.InRange(copied.Width, 198, 202)
        Assert.InRange(copied.Height, 98, 102)
        window.CropImageToolStripMenuItem.PerformClick()
        ' Cropping is expected to make the viewer's bitmap exactly the copied size and to clear
        ' the selection.
        Assert.Equal(copied.Size, New Size(window.En1.BitmapWidth, window.En1.BitmapHeight))
        Assert.False(window.En1.Selected)
        Ui.Drag(window, New Point(8, 8), New Point(108, 108))
        Assert.True(window.En1.Selected)
        ' A second selection is cancelled without a crop and must end unselected.
        window.CancelToolStripMenuItem.PerformClick()
        Assert.False(window.En1.Selected)
    End Sub

    Public Sub SaveImageWritesAJpeg()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, MarkedPage(1600, 400))
        Dim saved As String = Path.Combine(folder, "saved.jpg")
        ' The handler for the dialog is registered before the click that opens it.
        Ui.OnDialog("DialogForm", Sub(dialog) Ui.ChooseFile(dialog, saved))
        window.ToolStripButton19.PerformClick()
        Using jpeg As Image = Image.FromFile(saved), picture As New Bitmap(jpeg)
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, jpeg.RawFormat.Guid)
            Assert.Equal(New Size(1600, 400), picture.Size)
            ' JPEG is lossy, so colours are checked in ranges: (50, 50) inside the black square,
            ' and (800, 200) in the white outside it.
            Assert.InRange(picture.GetPixel(50, 50).R, 0, 40)
            Assert.InRange(picture.GetPixel(800, 200).R, 215, 255)
        End Using
    End Sub
End Class
