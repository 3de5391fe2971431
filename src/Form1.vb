' Main window of an OCR desktop tool. It loads an image or a multipage TIFF into the viewer
' control En1, or renders a PDF page through QP, and can run an external OCR program on the page
' shown, adding the recognized text to TextBox1. Paging state is shared through ProgramSettings:
' scanpage and maxpages track the position, pdfmode chooses between reloading scanname and
' rendering a PDF page, and workdir/ocrdir name the folder used for file hand-offs. OCR passes
' data through files: the viewer writes scan.bmp, the OCR program writes temp.txt, and that file
' is read back. Form1_Load must run first, because it sets the folders, fills the language list
' and creates QP.
Imports QuickPDFAX0721
Imports System.Text
Imports System.Net

Public Class Form1
    ''' <summary>
    ''' PDF library object created late-bound in Form1_Load. ToolStripButton13_Click and nextpage1
    ''' rely on it, so PDF actions need Load to have run.
    ''' </summary>
    Public QP As PDFLibrary
    ''' <summary>
    ''' Shared reference to the live instance, set at the start of Form1_Load, so other code can
    ''' reach this window without holding a reference.
    ''' </summary>
    Public Shared oForm As Form1

    ''' <summary>
    ''' Saves settings before the fade so they are stored even though the loop then blocks the UI
    ''' thread.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer
        Me.Opacity = 0.99
        Me.Refresh()
        My.Settings.Save()
        ' Fades from 0.98 to 0.08 in steps of 0.02, which is 46 steps of at least 5 ms each, so
        ' closing is delayed by roughly a quarter second or more.
        For i = 98 To 8 Step -2
            Me.Opacity = i / 100
            Threading.Thread.Sleep(5)
        Next
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing step, such as a missing folder, a bad saved index or a COM creation error,
        ' is skipped silently and the next line still runs.
        On Error Resume Next

        oForm = Me
        ProgramSettings.pdfmode = False
        tlabel1.Visible = False
        Label1.Visible = False
        ' Index 0 is the entry that StartOCR_Click maps to the language code "eng".
        combo1.SelectedIndex = 0
        ProgramSettings.scanpage = 1
        ' LangFolder, workdir and ocrdir are all the same folder. Language files, scan.tif, scan.bmp,
        ' temp.bmp and temp.txt all live there.
        ProgramSettings.LangFolder = Application.StartupPath & "\otheroptions\"
        ProgramSettings.workdir = Application.StartupPath & "\otheroptions\"
        ProgramSettings.ocrdir = ProgramSettings.workdir

        ProgramSettings.langcount = 0

        'READ LANGUAGES
        Dim filename As String = Dir(ProgramSettings.LangFolder & "*.dat", FileAttribute.Normal)
        Dim lang As String
        ' Dir() with no argument continues the previous pattern search, and an empty result ends
        ' the loop.
        While filename <> String.Empty
            ' Language code is the first three characters of the file name; when characters 3 to 5
            ' are "ack", only the first two are used. For example "abcde.dat" gives "abc" and
            ' "xyack.dat" gives "xy".
            lang = Mid(filename, 1, 3)
            If Mid(filename, 3, 3) = "ack" Then lang = Mid(filename, 1, 2)
            ReadALanguage(lang)
            filename = Dir()
        End While

        ' Uses the shared ProgramSettings.i as the loop counter and copies langlist(0) to
        ' langlist(langcount-1) into the combo after any items it already has.
        For ProgramSettings.i = 1 To ProgramSettings.langcount
            lang = ProgramSettings.langlist(ProgramSettings.i - 1)
            combo1.Items.Add(lang)
        Next
        ' Restores the last language used by OCR; an out-of-range saved index raises an error,
        ' which is skipped.
        combo1.SelectedIndex = My.Settings.lang

        ' Shows a placeholder image so the viewer starts with a bitmap and valid size values.
        LoadScan(My.Application.Info.DirectoryPath & "\default.bmp", 1)
        En1.Fit()
        En1.AutoFit = True
        En1.ZoomFiltered = 9
        En1.SetMouseInteractProperty("PI", "LB=CONTINUOUSSCROLL;RB=NONE")
        QP = CreateObject("QuickPDFAX0721.PDFLibrary")
        QP.UnlockKey("YOUR-QUICKPDF-LICENSE-KEY")
        TextBox1.Font = My.Settings.fontused

        Form4.TextBox1.Font = My.Settings.fontused

        ' Called after QP and the fonts are set up, so anything it touches already exists.
        loadneeded()

        ' Showing Form4 at zero opacity and hiding it again creates its window without it
        ' appearing on screen. Opacity values above 1 are clamped, so 100 gives full opacity.
        Form4.Opacity = 0
        Form4.Show()
        Form4.Hide()
        Form4.Opacity = 100
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Page 1 is the lower bound; the next-page handler below caps at maxpages.
        If ProgramSettings.scanpage = 1 Then Exit Sub
        ProgramSettings.scanpage = ProgramSettings.scanpage - 1
        Nextpage(ProgramSettings.scanpage)
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectScanner()
    End Sub

    ''' <summary>
    ''' Empty; the button handler above has no Handles clause, so nothing reaches it through events.
    ''' </summary>
    Sub SelectScanner()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form7.ShowDialog()
    End Sub

    Sub scan()

    End Sub

    Public Sub ShowPageLabel()

        Label1.Visible = True
        ' Str adds a leading space to non-negative numbers, so page 2 of 5 reads "Page  2 of  5"
        ' with double spaces.
        Label1.Text = "Page " & Str(ProgramSettings.scanpage) & " of " & Str(ProgramSettings.maxpages)
        Label1.Refresh()
        ' Timer1_Tick only switches the timer off again, so the label stays visible once shown.
        Timer1.Enabled = True
        ProgramSettings.LabelCnt = 0
    End Sub

    Private Sub TwainScanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwainScanToolStripMenuItem.Click
        Form7.ShowDialog()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Same fit-to-window setup used after each load.
        En1.Fit()
        En1.AutoFit = True
        En1.ZoomFiltered = 9
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        En1.AutoFit = False
        En1.FitToWidth()
        En1.ZoomFiltered = 9
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        En1.Rotate(90)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        En1.Rotate(270)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One-shot timer; ShowPageLabel turns it back on.
        Timer1.Enabled = False
    End Sub

    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Stops at the last page; maxpages comes from the most recent load.
        If ProgramSettings.scanpage >= ProgramSettings.maxpages Then Exit Sub
        ProgramSettings.scanpage = ProgramSettings.scanpage + 1
        Nextpage(ProgramSettings.scanpage)
    End Sub

    Private Sub SplitContainer1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.MouseHover
        SplitContainer1.BackColor = Color.Aquamarine
    End Sub

    Private Sub SplitContainer1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.MouseLeave
        SplitContainer1.BackColor = Color.Silver
    End Sub

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        En1.AutoFit = False
        ' The limit is checked before the multiply, so 1800 still grows to 2700, after which
        ' zooming in stops.
        If En1.Zoom > 2000 Then Exit Sub
        En1.Zoom = En1.Zoom * 1.5

        En1.ZoomFiltered = 9

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        En1.AutoFit = False
        ' Same limit pattern for zooming out: 12 shrinks to 8, then further clicks do nothing.
        If En1.Zoom < 10 Then Exit Sub
        En1.Zoom = En1.Zoom / 1.5

        En1.ZoomFiltered = 9
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub LoadAction()
        On Error Resume Next

        ' An empty file name after the dialog means it was cancelled.
        od1.FileName = String.Empty
        od1.ShowDialog()
        If od1.FileName = String.Empty Then Exit Sub
        ' Resets the page before loading so a new multipage TIFF opens at its first page.
        ProgramSettings.scanpage = 1
        LoadScan(od1.FileName, 1)
        ' Small images are doubled in width to help recognition, for example 1000 px becomes 2000
        ' px.
        If En1.BitmapWidth < 1400 Then
            En1.Resample(En1.BitmapWidth * 2, -1, 0)
        End If

        En1.Fit()
        En1.AutoFit = True
        En1.ZoomFiltered = 9
        ProgramSettings.pdfmode = False
        ' Automatic DPI adjustment is turned on only after resampling and fitting.
        En1.AutoAdjustDPI = True

        ShowPageLabel()
    End Sub

    ''' <summary>
    ''' Reloads scan.tif from the working folder and normalizes its width to between 1400 and 4000
    ''' px where possible.
    ''' </summary>
    Public Sub LoadScan()
        On Error Resume Next
        ProgramSettings.scanpage = 1

        LoadScan(ProgramSettings.workdir & "scan.tif", 1)
        ' The checks run in sequence: 1200 px becomes 2400 and passes the second test, 5000 px is
        ' halved to 2500, and 3000 px is left unchanged.
        If En1.BitmapWidth < 1400 Then
            En1.Resample(En1.BitmapWidth * 2, -1, 0)
        End If
        If En1.BitmapWidth > 4000 Then
            En1.Resample(En1.BitmapWidth / 2, -1, 0)
        End If

        En1.Fit()
        En1.AutoFit = True
        En1.ZoomFiltered = 9
        ProgramSettings.pdfmode = False
        En1.AutoAdjustDPI = True

    End Sub

    ''' <summary>
    ''' Loads one page of a file into En1 and sets maxpages; any load error is shown in a message
    ''' box, after which the status and page label are still refreshed.
    ''' </summary>
    Private Sub LoadScan(ByVal filename As String, ByVal pagenumber As Integer)
        ' Set first, so a failed load leaves a page count of 1.
        ProgramSettings.maxpages = 1

        Try

            ' Only the exact endings ".tif" and ".TIF" take the multipage path; names such as
            ' ".Tif" or ".tiff" go to the single-image loader.
            If Strings.Right(filename, 4) = ".tif" Or Strings.Right(filename, 4) = ".TIF" Then
                ' The loader counts pages from zero, so page 1 is requested as " 0".
                En1.SetIOProperty("Page", Str(pagenumber - 1))

                ' The return value of the TIFF load is used as the page count for paging and for
                ' OCR of all pages.
                ProgramSettings.maxpages = En1.LoadFromFileTIFF(filename)
                ProgramSettings.scanname = filename
            Else
                En1.LoadFromFile(filename)
                ProgramSettings.scanname = filename
                ProgramSettings.maxpages = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        statuslabel.Text = "Width : " & Str(En1.BitmapWidth) & " Height : " & Str(En1.BitmapHeight)
        ShowPageLabel()

    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        LoadAction()

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        LoadAction()

    End Sub

    Private Sub ToolStripButton4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.MouseHover
        If Label1.Visible = False Then ShowPageLabel()
    End Sub

    Private Sub ToolStripButton5_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.MouseHover
        If Label1.Visible = False Then ShowPageLabel()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

    End Sub

    ''' <summary>
    ''' Runs OCR on the page shown, or on just the selected area, and appends the result to
    ''' TextBox1. It works on a temporary gray copy of the image and undoes the edits afterwards.
    ''' </summary>
    Private Sub StartOCR_Click()

        ' With errors skipped, the current directory is still restored at the end even when a step
        ' fails.
        On Error Resume Next
        tlabel1.Text = "OCR in progress"
        Dim str1, str2 As String
        Dim curdir As String
        curdir = System.IO.Directory.GetCurrentDirectory
        ' The OCR command uses the relative names scan.bmp and temp, so it must run with ocrdir as
        ' the current directory.
        System.IO.Directory.SetCurrentDirectory(ProgramSettings.ocrdir)

        En1.ConvertToGray()
        Dim mustrestore As Boolean = False
        If En1.Selected Then
            tlabel1.Text = "Performing crop selection"
            ' Cropping limits OCR to the selected region; mustrestore records that this edit must
            ' be undone.
            En1.CropSel()
            mustrestore = True
        End If

        tlabel1.Visible = True
        ' Lets the status label paint before the long blocking steps.
        System.Windows.Forms.Application.DoEvents()

        En1.SetIOProperty("BITSPERPIXEL", 8)
        En1.SetIOProperty("BrightnessFactor", 1)
        En1.SetIOProperty("HTMLpageBgColor", &H0)
        En1.SetIOProperty("HTMLpageFgColor", &H0)
        En1.SaveToFileBMP(ProgramSettings.ocrdir & "scan.bmp")
        Console.WriteLine(ProgramSettings.ocrdir)
        ' Undo order matters: the crop is undone first, then the gray conversion at the next Undo,
        ' which returns the viewer to its state before OCR.
        If mustrestore Then
            En1.Undo()
            En1.DeSelect()
        End If

        En1.Undo()
        ProgramSettings.language = combo1.Text
        ' The first combo entry always maps to "eng", whatever text it shows.
        If combo1.SelectedIndex = 0 Then ProgramSettings.language = "eng"
        System.Windows.Forms.Application.DoEvents()

        ' Old output is deleted so a failed OCR run leaves no file behind and the text from the
        ' previous page is not read again.
        If System.IO.File.Exists(ProgramSettings.ocrdir & "temp.txt") Then Kill(ProgramSettings.ocrdir & "temp.txt")
        If System.IO.File.Exists(ProgramSettings.ocrdir & "temp.htm") Then Kill(ProgramSettings.ocrdir & "temp.htm")

        ' Runs hidden and waits without a time limit for the program to exit; its output name
        ' "temp" becomes temp.txt in ocrdir.
        Shell(ProgramSettings.TessPath & "tesseract scan.bmp temp -l " & ControlChars.Quote & ProgramSettings.language & ControlChars.Quote, vbHide, True, -1)

        Dim tmp As String
        tmp = ProgramSettings.ocrdir & "temp.txt"
        If System.IO.File.Exists(tmp) Then
            ' Output is decoded as UTF-8.
            Dim objReader As New IO.StreamReader(tmp, System.Text.Encoding.UTF8)

            str1 = objReader.ReadToEnd()
            objReader.Close()
            str2 = String.Empty

            Dim i As Integer
            Dim ch As String
            ' Each CR becomes CR LF and everything else is copied as is, so "a" CR LF "b" becomes
            ' "a" CR LF LF "b", and text with LF only is unchanged.
            For i = 0 To Len(str1) - 1
                ch = str1(i)
                If ch = vbCr Then ch = vbNewLine
                str2 = str2 & ch
            Next

            ' Appends rather than replaces, so the text of several pages builds up in TextBox1.
            TextBox1.Text = TextBox1.Text & str2 & vbNewLine

        End If
        tlabel1.Visible = False
        System.Windows.Forms.Application.DoEvents()
        System.IO.Directory.SetCurrentDirectory(curdir)
    End Sub

    Private Sub StartOCRProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartOCRProcessToolStripMenuItem.Click
        StartOCR_Click()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        TextBox1.Text = String.Empty
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click

        sd1.FileName = String.Empty
        sd1.ShowDialog()
        If sd1.FileName = String.Empty Then Exit Sub

        ' Overwrites the chosen file as UTF-8; WriteLine adds one trailing line break.
        Dim objWriter As New System.IO.StreamWriter(sd1.FileName, False, Encoding.UTF8)

        objWriter.WriteLine(TextBox1.Text)
        objWriter.Close()

    End Sub

    Private Sub CopyToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton1.Click
        ' Nothing is copied when the text box is empty, so the clipboard keeps what it had.
        If TextBox1.Text = String.Empty Then Exit Sub

        My.Computer.Clipboard.SetText(TextBox1.Text, TextDataFormat.UnicodeText)

    End Sub

    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        My.Computer.Clipboard.SetText(TextBox1.Text, TextDataFormat.UnicodeText)
        TextBox1.Clear()
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox1.Text = TextBox1.Text & My.Computer.Clipboard.GetText
    End Sub

    Private Sub OpenLanguageFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLanguageFolderToolStripMenuItem.Click
        On Error Resume Next
        Process.Start(ProgramSettings.LangFolder)
    End Sub

    Private Sub OpenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AboutFreeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFreeToolStripMenuItem.Click
        Form5.ShowDialog()
    End Sub

    Private Sub combo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo1.Click
    End Sub

    Private Sub ViewFreeOCRnetOnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        En1.DoIPPreviews("MouseUp")
    End Sub

    Private Sub En1_OnProgress(ByVal sender As System.Object, ByVal e As AxImageEnXLibrary.IImageEnMultiXEvents_OnProgressEvent)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim wordDoc, wordApp As Object
        ' CRs are stripped before pasting, so each CR LF becomes a bare LF in the pasted text.
        Dim txt As String = TextBox1.Text.Replace(vbCr, String.Empty)

        On Error Resume Next
        If TextBox1.Text = String.Empty Then Exit Sub

        ' Replaces the user's clipboard contents, because the text is moved into the new document
        ' with Paste.
        My.Computer.Clipboard.SetText(txt, TextDataFormat.UnicodeText)
        'Instantiate a new Microsoft Word session.
        wordApp = CreateObject("Word.Application")
        'Set to True to make Word visible.
        wordApp.Visible = True
        wordApp.Activate()
        wordApp.WindowState = 1
        wordDoc = wordApp.Documents.Add
        wordApp.Selection.Paste()
        wordApp.ActiveWindow.Activate()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click

        ' Shown first, then moved to a fixed offset from the form's top-left corner.
        cmenu1.Show()
        cmenu1.Left = Me.Left + 30
        cmenu1.Top = Me.Top + 310
    End Sub

    Private Sub ToolStripButton11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripButton12.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub VisitFreeOCRnetForOtherFreeOCRSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitFreeOCRnetForOtherFreeOCRSoftwareToolStripMenuItem.Click
        On Error Resume Next
        Process.Start("http://www.ocrsite.example/software.htm")
    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub

    Private Sub HowToInstallOtherLanguagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowToInstallOtherLanguagesToolStripMenuItem.Click
        On Error Resume Next
        Process.Start("http://www.ocrsite.example/manuallydownloadinglanguaeinformation.htm")
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        od2.FileName = String.Empty
        od2.ShowDialog()
        If od2.FileName = String.Empty Then Exit Sub
        ' PDF pages are kept in QP; only the current page is rendered into the viewer.
        QP.LoadFromFile(od2.FileName)
        ' maxpages must be set before paging, because Nextpage and both page buttons check against
        ' it.
        ProgramSettings.maxpages = QP.PageCount()
        nextpage1(1)
        En1.Fit()
        En1.AutoFit = True
        En1.ZoomFiltered = 9
        ProgramSettings.scanpage = 1
        ' pdfmode makes Nextpage render pages through QP instead of reloading scanname.
        ProgramSettings.pdfmode = True
        ShowPageLabel()
    End Sub

    Private Sub CancelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelToolStripMenuItem.Click
        En1.DeSelect()
    End Sub

    Private Sub En1_OnMouseDown(ByVal sender As System.Object, ByVal e As AxImageEnXLibrary.IImageEnXEvents_OnMouseDownEvent) Handles En1.OnMouseDown
        If e.button = MouseButtons.Right Then
        End If
    End Sub

    Private Sub En1_OnProgress(ByVal sender As System.Object, ByVal e As AxImageEnXLibrary.IImageEnXEvents_OnProgressEvent) Handles En1.OnProgress

    End Sub

    Private Sub En1_OnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles En1.OnClick

    End Sub

    Private Sub CopySelectionToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectionToClipboardToolStripMenuItem.Click
        En1.SelCopyToClip()
    End Sub

    Private Sub CropImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CropImageToolStripMenuItem.Click
        En1.CropSel()
        En1.DeSelect()
    End Sub

    Private Sub cmenu1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmenu1.Opening

    End Sub

    Private Sub SelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click

        On Error Resume Next
        Process.Start("http://www.ocrsite.example/help.htm")

    End Sub

    ''' <summary>
    ''' Renders one PDF page at resolution 200 and loads the image file whose path it stores in
    ''' scanname.
    ''' </summary>
    Private Sub nextpage1(ByVal page As Integer)
        QP.RenderDocumentToFile(200, page, page, 1, ProgramSettings.workdir & "temp.bmp")
        ProgramSettings.scanname = ProgramSettings.workdir & "temp" & CStr(page) & ".bmp"
        En1.LoadFromFile(ProgramSettings.scanname)
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        ' CR and LF are each replaced, so a CR LF pair becomes two spaces.
        TextBox1.Text = TextBox1.Text.Replace(vbCr, " ")
        TextBox1.Text = TextBox1.Text.Replace(vbLf, " ")

    End Sub

    Private Sub ClearTextWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTextWindowToolStripMenuItem.Click
        NewToolStripButton.PerformClick()
    End Sub

    Private Sub SaveTextToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveTextToolStripMenuItem1.Click
        SaveToolStripButton.PerformClick()
    End Sub

    Private Sub CopyTextToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyTextToClipboardToolStripMenuItem.Click
        CopyToolStripButton1.PerformClick()
    End Sub

    Private Sub RemoveLineBreaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveLineBreaksToolStripMenuItem.Click
        ToolStripButton15.PerformClick()
    End Sub

    Private Sub LoadPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPDFToolStripMenuItem.Click
        ToolStripButton13.PerformClick()
    End Sub

    Private Sub OpenOnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenOnlineHelpToolStripMenuItem.Click
        Process.Start("http://www.ocrsite.example/help.htm")
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click

    End Sub

    Private Sub ToolStripButton17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click

    End Sub

    Private Sub DownloadLanguagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadLanguagesToolStripMenuItem.Click
        On Error Resume Next
        Form3.ShowDialog()
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        Try
            ' FontDlg's result is saved to settings before use; any exception it raises leaves
            ' both fonts unchanged.
            My.Settings.fontused = FontDlg(ProgramSettings.fontdialog)
            TextBox1.Font = My.Settings.fontused
            Form4.TextBox1.Font = My.Settings.fontused
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChangeFontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeFontToolStripMenuItem.Click
        Try
            ' Same effect as the toolbar font button, but the font is applied to TextBox1 first
            ' and then copied to the setting.
            TextBox1.Font = FontDlg(ProgramSettings.fontdialog)
            My.Settings.fontused = TextBox1.Font
            Form4.TextBox1.Font = My.Settings.fontused
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ResetFontToDefaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFontToDefaultToolStripMenuItem.Click
        ' Applies the stored default font to both text boxes and makes it the saved font.
        TextBox1.Font = My.Settings.deffont
        My.Settings.fontused = TextBox1.Font
        Form4.TextBox1.Font = My.Settings.fontused
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        sd2.FileName = String.Empty
        sd2.ShowDialog()
        If sd2.FileName = String.Empty Then Exit Sub
        En1.SaveToFileJpeg(sd2.FileName)
    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        Dim objWriter As System.IO.StreamWriter
        ' A fixed file name in the temp folder, so each use overwrites the last one.
        Dim tmp As String = IO.Path.GetTempPath & "FreeOCRText.txt"
        objWriter = New System.IO.StreamWriter(tmp, False, Encoding.UTF8)
        objWriter.WriteLine(TextBox1.Text)

        objWriter.Close()
        ' Opens the file with whatever program the system associates with .txt.
        Process.Start(tmp)
    End Sub

    Private Sub ManuallyDownloadLanguagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManuallyDownloadLanguagesToolStripMenuItem.Click
        MsgBox("If you want access to more OCR languages then download them from the following location using your web browser. This will NOT work with any other program.")
        Process.Start("http://www.ocrlanguages.example/3.04%20languages/")
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub

    Private Sub TextPostProcessingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextPostProcessingToolStripMenuItem.Click
        Form4.ShowDialog()
    End Sub

    Private Sub UpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click
        If MessageBox.Show("A newer version is available. Close the program and download it now?", "Update Available", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Process.Start("http://www.ocrsite.example/download.htm")
            ' Exits the app only after the download page has been requested.
            Application.Exit()
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' One-shot: the update check runs once, on a background worker, when this timer fires.
        Timer4.Enabled = False
        Thread1.RunWorkerAsync()

    End Sub

    Private Sub OCRCurrentPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OCRCurrentPageToolStripMenuItem.Click
        ' The button is disabled during the blocking OCR call and enabled again afterwards.
        ToolStripButton2.Enabled = False
        StartOCR_Click()
        ToolStripButton2.Enabled = True
        ' The language index is saved only after an OCR run, which Form1_Load then restores.
        My.Settings.lang = combo1.SelectedIndex
        If Form4.CheckBox1.Checked Then Form4.PostProc()

    End Sub

    Private Sub OCRAllPagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OCRAllPagesToolStripMenuItem.Click

        ToolStripButton2.Enabled = False
        Form6.Show()
        ' Reset before the loop; anything that sets stopper during DoEvents ends the run after the
        ' current page.
        ProgramSettings.stopper = False

        For i As Integer = 1 To ProgramSettings.maxpages

            If ProgramSettings.stopper Then Exit For
            Form6.KryptonLabel1.Text = "Working on page : " & Str(i)
            ' Each page is loaded into the viewer before OCR, so when the loop ends the viewer
            ' shows the last page processed.
            Nextpage(i)
            StartOCR_Click()
            Form6.BringToFront()

            ' Lets the progress window repaint and handle input between pages, which is the only
            ' time stopper can change.
            System.Windows.Forms.Application.DoEvents()
        Next
        Form6.Hide()
        My.Settings.lang = combo1.SelectedIndex
        If Form4.CheckBox1.Checked Then Form4.PostProc()
        ToolStripButton2.Enabled = True
        ' Cleared again so a later run starts fresh.
        ProgramSettings.stopper = False
    End Sub

    ''' <summary>
    ''' Pages beyond maxpages are ignored. The pdfmode flag chooses between reloading the image
    ''' file and rendering the PDF page.
    ''' </summary>
    Private Sub Nextpage(ByVal page As Integer)

        If page > ProgramSettings.maxpages Then Exit Sub
        ' Lets pending UI messages run before the blocking load.
        System.Windows.Forms.Application.DoEvents()
        If ProgramSettings.pdfmode = False Then
            LoadScan(ProgramSettings.scanname, page)
        Else
            Label1.Text = "Scanning page"
            nextpage1(page)
        End If
        ShowPageLabel()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

    End Sub

    Private Sub TestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Runs on a background thread: it reads the first line of a remote text file as a version
    ''' number and shows UpdateButton if that number is higher than IntVersion.
    ''' </summary>
    Private Sub Thread1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Thread1.DoWork
        Dim Web As WebClient
        Dim iver As Integer
        Dim vers As String = "http://www.ocrsite.example/newversion.txt"
        Web = New WebClient
        Try
            Web.Headers.Add("User-Agent", "VB Update Client")
            Dim dls As String
            Dim st As IO.Stream = Web.OpenRead(vers)
            Dim sr As New IO.StreamReader(st)
            dls = sr.ReadLine
            ' Val reads the leading digits; text with none gives 0, which never shows the button.
            iver = Val(dls)
            ' This runs on the worker's thread, so the button is shown on the window's own thread.
            If My.Settings.IntVersion < iver Then Invoke(New Action(Sub() UpdateButton.Visible = True))
            st.Close()
            Exit Sub
        Catch ex As Exception
            Exit Sub
        Finally

        End Try
    End Sub

    Private Sub VisitFreeOCRHomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitFreeOCRHomePageToolStripMenuItem.Click

        On Error Resume Next
        Process.Start("http://www.ocrsite.example")

    End Sub

    Private Sub AblewordFreePDFEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AblewordFreePDFEditorToolStripMenuItem.Click

        On Error Resume Next
        Process.Start("http://www.ocrsite.example/downloadLanguageData.htm")

    End Sub
End Class
