''' <summary>OCR of the current page, of a selection and of all pages, with Tesseract.</summary>
Public Class OcrTests
    Private ReadOnly folder As String = Ui.NewFolder()

    Private Function Page(ByVal text As String) As String
        ' The name comes from a new Guid, so two pages with the same text are still separate
        ' files.
        Return Ui.MakePage(Path.Combine(folder, Guid.NewGuid().ToString("N") & ".png"), text)
    End Function

    Private Shared Function Words(ByVal text As String) As String
        ' Spaces and line breaks collapse to single spaces, so OCR's line layout doesn't matter:
        ' "Upper words" & vbCrLf & vbCrLf gives "Upper words".
        Return String.Join(" ", text.Split({" "c, vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    ''' <summary>The OCR button, then OCR All Pages in its drop-down, by real clicks; returns when the run ends.</summary>
    Private Shared Sub PressOcrAllPages(ByVal window As Form1)
        Ui.Press(window.ToolStrip1, window.ToolStripButton2.Bounds)
        ' The menu item's bounds are relative to the drop-down, so it is pressed only once the
        ' drop-down shows.
        Assert.True(Ui.WaitUntil(Function() window.ToolStripButton2.DropDown.Visible, 5))
        Ui.Press(window.ToolStripButton2.DropDown, window.OCRAllPagesToolStripMenuItem.Bounds)
    End Sub

    Public Sub OcrCurrentPageInEnglishAddsTheWordsAndRestoresThePicture()
        App.Settings.PostCleanup = False
        Dim window As Form1 = Ui.MainWindow()
        Dim fileName As String = Path.Combine(folder, "fox.png")
        ' A red bar shows whether the picture gets its colours back after the gray copy.
        Using marked As New Bitmap(1600, 300), g As Graphics = Graphics.FromImage(marked), font As New Font("DejaVu Sans", 40)
            g.Clear(Color.White)
            g.DrawString("The quick brown fox", font, Brushes.Black, 40, 60)
            ' The red bar covers y 250 to 299 across the whole width, and the check at (10, 280)
            ' lands inside it.
            g.FillRectangle(Brushes.Red, 0, 250, 1600, 50)
            marked.Save(fileName)
        End Using
        Ui.OpenImage(window, fileName)
        window.TextBox1.Text = "Before" & vbCrLf
        window.combo1.SelectedIndex = 0
        window.OCRCurrentPageToolStripMenuItem.PerformClick()
        ' The earlier text, ending in CRLF, must still lead, so the OCR text is expected after it
        ' and not in its place.
        Assert.StartsWith("Before" & vbCrLf & "The quick brown fox", window.TextBox1.Text)
        Assert.Equal("eng", ProgramSettings.language)
        Using scan As New FileStream(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "scan.bmp"), FileMode.Open)
            ' In a BMP, byte 28 is the low byte of the bits-per-pixel field (14-byte file header
            ' plus offset 14 in the info header). 8 means the image OCR read was 8-bit.
            scan.Position = 28
            Assert.Equal(8, scan.ReadByte())
        End Using
        Using shown As Bitmap = Ui.Shown(window)
            ' Pure red at (10, 280) shows the view is back in colour after the OCR.
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), shown.GetPixel(10, 280).ToArgb())
        End Using
    End Sub

    Public Sub OcrInAnotherLanguageUsesItsCodeAndSavesTheChoice()
        Dim deu As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "deu.dat")
        ' The empty deu.dat exists only for this run and is removed in Finally.
        File.WriteAllText(deu, String.Empty)
        Try
            ' Form1 is closed and lang reset to 0 before Ui.MainWindow gets the window. Choosing
            ' index 1 afterwards must then save lang as 1.
            App.Forms.Form1.Close()
            App.Settings.lang = 0
            Dim window As Form1 = Ui.MainWindow()
            Ui.OpenImage(window, Page("Größe und Straße"))
            window.TextBox1.Clear()
            window.combo1.SelectedIndex = 1
            window.OCRCurrentPageToolStripMenuItem.PerformClick()
            Assert.Equal("deu", ProgramSettings.language)
            Assert.Equal("Größe und Straße", Words(window.TextBox1.Text))
            Assert.Equal(1, App.Settings.lang)
        Finally
            File.Delete(deu)
        End Try
    End Sub

    Public Sub StartOcrProcessReadsOnlyTheSelection()
        Dim window As Form1 = Ui.MainWindow()
        Dim fileName As String = Path.Combine(folder, "two.png")
        Using two As New Bitmap(1600, 600), g As Graphics = Graphics.FromImage(two), font As New Font("DejaVu Sans", 40)
            g.Clear(Color.White)
            g.DrawString("Upper words", font, Brushes.Black, 40, 60)
            g.DrawString("Lower words", font, Brushes.Black, 40, 400)
            two.Save(fileName)
        End Using
        Ui.OpenImage(window, fileName)
        window.TextBox1.Clear()
        ' The drag ends at y 250, between the line drawn at y 60 and the one at y 400, so only
        ' "Upper words" should be read.
        Ui.Drag(window, New Point(4, 4), New Point(1000, 250))
        Assert.True(window.En1.Selected)
        window.StartOCRProcessToolStripMenuItem.PerformClick()
        Assert.Equal("Upper words", Words(window.TextBox1.Text))
        ' The crop and the gray copy are both taken back, and the selection is gone.
        Assert.Equal(New Size(1600, 600), New Size(window.En1.BitmapWidth, window.En1.BitmapHeight))
        Assert.False(window.En1.Selected)
    End Sub

    Public Sub OcrAllPagesReadsEveryPageThenPostProcessesOnce()
        Dim window As Form1 = Ui.MainWindow()
        Ui.OpenImage(window, Ui.MakeTiff(Path.Combine(folder, "two.tif"), Page("First page"), Page("Second page")))
        window.TextBox1.Clear()
        App.Forms.Form4.TextBox1.Text = "page = page!"
        ' With the replacement on, "page = page!" adds "!" after each page's "page", giving "First
        ' page! Second page!". That text shows it applied once, not once per page.
        App.Forms.Form4.CheckBox1.Checked = True
        Dim progress As New List(Of String)
        ' Each text of the progress label is recorded, so the check can require exactly one entry
        ' per page.
        AddHandler App.Forms.Form6.KryptonLabel1.TextChanged, Sub(s, e) progress.Add(App.Forms.Form6.KryptonLabel1.Text)
        PressOcrAllPages(window)
        Assert.Equal("First page! Second page!", Words(window.TextBox1.Text))
        Assert.Equal({"Working on page :  1", "Working on page :  2"}, progress)
        Assert.False(App.Forms.Form6.Visible)
        ' After the run the progress window must be hidden and the OCR button enabled again.
        Assert.True(window.ToolStripButton2.Enabled)
    End Sub

    Public Sub TheProgressWindowsButtonStopsBeforeTheNextPage()
        Dim window As Form1 = Ui.MainWindow()
        ' The replacement is off, so the text comes out as read.
        App.Forms.Form4.CheckBox1.Checked = False
        Ui.OpenImage(window, Ui.MakeTiff(Path.Combine(folder, "stop.tif"), Page("First page"), Page("Second page")))
        window.TextBox1.Clear()
        ' The timer polls every 20 ms and stops itself before pressing, so Stop is pressed only
        ' once.
        Dim stopper As New Timer With {.Interval = 20}
        AddHandler stopper.Tick, Sub()
                                     If Not App.Forms.Form6.Visible Then Exit Sub
                                     stopper.Stop()
                                     Ui.Press(App.Forms.Form6.KryptonButton1)
                                 End Sub
        stopper.Start()
        PressOcrAllPages(window)
        ' Only the first page's words are expected, and the stop flag must be cleared again
        ' afterwards.
        Assert.Equal("First page", Words(window.TextBox1.Text))
        Assert.False(ProgramSettings.stopper)
    End Sub
End Class
