''' <summary>Twain Scan, through the scanner settings dialog (Form7) and the scanner stand-in.</summary>
Public Class ScanTests

    ''' <summary>A folder of page images for the scanner stand-in, each with a red square and its words.</summary>
    Private Shared Function Paper(ByVal ParamArray texts As String()) As String
        Dim folder As String = Ui.NewFolder()
        For number As Integer = 0 To texts.Length - 1
            Dim fileName As String = Ui.MakePage(Path.Combine(folder, "page" & number & ".png"), texts(number))
            ' The file is loaded, copied into marked, and the loaded bitmap disposed before saving
            ' so the file it holds open can be overwritten; the red square sits in the top-right
            ' corner of the 1600-wide page.
            Using page As New Bitmap(fileName), marked As New Bitmap(page), g As Graphics = Graphics.FromImage(marked)
                g.FillRectangle(Brushes.Red, 1500, 0, 100, 50)
                page.Dispose()
                marked.Save(fileName)
            End Using
        Next
        Return folder
    End Function

    Public Sub QuickScanBringsThePagesBackAndTheDialogKeepsItsChoices()
        Dim empty As String = Ui.NewFolder()
        Dim paperFolder As String = Paper("Scanned first", "Scanned second", "Scanned third")
        ' The dialog's source starts from this variable; the empty folder is checked later as the
        ' source shown before Change Source.
        Environment.SetEnvironmentVariable("SCANNER_DIR", empty)
        Dim window As Form1 = Ui.MainWindow()
        Dim dialogSource As String = Nothing
        Ui.OnDialog("Form7", Sub(dialog)
                                 Dim settings As Form7 = CType(dialog, Form7)
                                 dialogSource = settings.KryptonLabel5.Text
                                 ' Change Source: the folder dialog picks the folder with the paper.
                                 Ui.OnDialog("DialogForm", Sub(browser)
                                                               ' The file dialog form keeps its FolderBrowserDialog
                                                               ' in the private field owner; setting SelectedPath
                                                               ' there is how the folder is chosen before OK.
                                                               CType(browser.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(browser), FolderBrowserDialog).SelectedPath = paperFolder
                                                               Ui.Click(browser, "OK")
                                                           End Sub)
                                 settings.KryptonButton3.PerformClick()
                                 Assert.Equal(paperFolder, settings.KryptonLabel5.Text)
                                 ' Index 1 in each of the three lists; the same indices must come
                                 ' back when the dialog reopens.
                                 settings.combo2.SelectedIndex = 1
                                 settings.combo3.SelectedIndex = 1
                                 settings.combo4.SelectedIndex = 1
                                 Ui.Click(dialog, "Quick Scan")
                             End Sub)
        window.ToolStripButton1.PerformClick()
        Assert.Equal(empty, dialogSource)
        Assert.False(App.Forms.Form7.Visible)
        Assert.Equal(3, ProgramSettings.maxpages)
        Assert.Equal("Page  1 of  3", window.Label1.Text)
        ' The pages were scanned in gray.
        Using shown As Bitmap = Ui.Shown(window)
            ' The point lies inside the red square (x 1500 to 1600, y 0 to 50); equal channels
            ' below 200 mean the red came back as a darker gray, neither red nor white.
            Dim pixel As Color = shown.GetPixel(1550, 25)
            Assert.True(pixel.R = pixel.G AndAlso pixel.G = pixel.B AndAlso pixel.R < 200, pixel.ToString())
        End Using
        ' The main window takes input again: Next Page by a real click.
        Assert.True(window.Enabled)
        ' A real click on the Next Page item's bounds goes through the event queue, so the label
        ' change is waited for, up to five seconds.
        Ui.Press(window.ToolStrip2, window.ToolStripButton4.Bounds)
        Assert.True(Ui.WaitUntil(Function() window.Label1.Text = "Page  2 of  3", 5), window.Label1.Text)
        window.TextBox1.Clear()
        ' Index 0 is English, the first entry in the language list.
        window.combo1.SelectedIndex = 0
        window.OCRCurrentPageToolStripMenuItem.PerformClick()
        Assert.Equal("Scanned second", window.TextBox1.Text.Trim())
        ' The choices are there when the dialog opens again, and Cancel closes it.
        Dim choices As Integer() = Nothing
        ' Reopened from the menu this time; Cancel must close it and give the main window back its
        ' input.
        Ui.OnDialog("Form7", Sub(dialog)
                                 Dim settings As Form7 = CType(dialog, Form7)
                                 choices = {settings.combo2.SelectedIndex, settings.combo3.SelectedIndex, settings.combo4.SelectedIndex}
                                 Ui.Click(dialog, "Cancel")
                             End Sub)
        window.TwainScanToolStripMenuItem.PerformClick()
        Assert.Equal({1, 1, 1}, choices)
        Assert.False(App.Forms.Form7.Visible)
        Assert.True(window.Enabled)
    End Sub
End Class
