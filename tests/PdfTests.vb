''' <summary>Open PDF, behind the PDF library's licence check, and the check itself.</summary>
Public Class PdfTests
    ''' <summary>
    ''' Made once per instance; the runner creates a new instance for each test, so each test writes
    ''' its doc.pdf into a folder of its own.
    ''' </summary>
    Private ReadOnly folder As String = Ui.NewFolder()

    ''' <summary>A PDF whose pages have the sizes given (in points), each with one line of Helvetica.</summary>
    Private Function MakePdf(ByVal ParamArray sizes As Size()) As String
        ' Object number n sits at index n-1; index 1 (object 2, the page tree) stays empty until
        ' after the loop, once the page object numbers are known.
        Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", Nothing}
        ' The catalog, the page tree and two objects per page come first, so the font is the last
        ' object: for two pages 3 + 2*2 = 7.
        Dim fontNumber As Integer = 3 + 2 * sizes.Length
        For Each size As Size In sizes
            Dim content As String = "BT /F1 36 Tf 72 " & size.Height - 100 & " Td (Page " & objects.Count \ 2 & ") Tj ET"
            ' The page gets number Count + 1 and its content stream, added next, Count + 2; for
            ' the first page Count is 2, giving page 3 and contents 4, while Count \ 2 above gives
            ' its label 1.
            objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & size.Width & " " & size.Height & "] /Contents " & objects.Count + 2 & " 0 R /Resources << /Font << /F1 " & fontNumber & " 0 R >> >> >>")
            objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream")
        Next
        objects(1) = "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, sizes.Length).Select(Function(n) 3 + 2 * n & " 0 R")) & "] /Count " & sizes.Length & " >>"
        objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>")
        ' Offsets come from the builder's length, which matches the file's byte offsets because
        ' every character is ASCII and WriteAllText adds no byte order mark.
        Dim pdf As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For number As Integer = 1 To objects.Count
            offsets.Add(pdf.Length)
            pdf.Append(number & " 0 obj" & vbLf & objects(number - 1) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Integer = pdf.Length
        ' Each cross-reference entry is 20 bytes: ten digits, a space, five digits, a space, the
        ' type letter, a space and the line feed; entry 0 heads the free list.
        pdf.Append("xref" & vbLf & "0 " & objects.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
        offsets.ForEach(Sub(offset) pdf.Append(offset.ToString("D10") & " 00000 n " & vbLf))
        pdf.Append("trailer << /Size " & objects.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Dim fileName As String = Path.Combine(folder, "doc.pdf")
        File.WriteAllText(fileName, pdf.ToString())
        Return fileName
    End Function

    Public Sub TheLicenceCheckRefusesTheProgramsKeyAndTheLockedLibraryDoesNothing()
        Dim window As Form1 = Ui.MainWindow()
        ' The key the program passes is refused, so the library stays locked and both the load and
        ' the page count return 0.
        Assert.Equal(0, window.QP.UnlockKey("YOUR-QUICKPDF-LICENSE-KEY"))
        Assert.Equal(0, window.QP.LoadFromFile(MakePdf(New Size(612, 792))))
        Assert.Equal(0, window.QP.PageCount())
    End Sub

    Public Sub OpenPdfBehindTheCheckShowsEachPageRenderedAt200Dpi()
        Dim window As Form1 = Ui.MainWindow()
        window.QP.UnlockForTests()
        Dim pdf As String = MakePdf(New Size(612, 792), New Size(432, 288))
        Ui.OnDialog("DialogForm", Sub(dialog) Ui.ChooseFile(dialog, pdf))
        window.LoadPDFToolStripMenuItem.PerformClick()
        Assert.Equal(2, ProgramSettings.maxpages)
        Assert.Equal("Page  1 of  2", window.Label1.Text)
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "temp1.bmp")))
        ' 200 dpi from points: 612 / 72 * 200 = 1700 and 792 / 72 * 200 = 2200; the second page,
        ' 432 by 288, gives 1200 by 800.
        Assert.Equal(New Size(1700, 2200), New Size(window.En1.BitmapWidth, window.En1.BitmapHeight))
        window.ToolStripButton4.PerformClick()
        Assert.Equal("Page  2 of  2", window.Label1.Text)
        Assert.Equal(New Size(1200, 800), New Size(window.En1.BitmapWidth, window.En1.BitmapHeight))
        window.ToolStripButton5.PerformClick()
        Assert.Equal(New Size(1700, 2200), New Size(window.En1.BitmapWidth, window.En1.BitmapHeight))
    End Sub
End Class
