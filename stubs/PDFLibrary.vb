' Stand-in for the commercial PDF library QuickPDFAX0721.PDFLibrary, which Form1 makes with
' CreateObject and which can't be had here. Its licence check stays in force: UnlockKey accepts no
' key, and while the library is locked its other members do nothing and return 0. Only a test's
' own call unlocks it; unlocked, it hands the work on to poppler-utils (pdfinfo and pdftoppm).
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Namespace QuickPDFAX0721

    Public Class PDFLibrary
        Private unlocked As Boolean
        Private documentPath As String
        Private pages As Integer

        ''' <summary>No key unlocks the library: there is none, so this always returns 0.</summary>
        Public Function UnlockKey(ByVal licenseKey As String) As Integer
            Return 0
        End Function

        ''' <summary>Unlocks the stand-in for the tests; the program itself can't reach this member.</summary>
        Friend Sub UnlockForTests()
            unlocked = True
        End Sub

        ''' <summary>Opens a PDF; returns 1 when it was read, else 0.</summary>
        Public Function LoadFromFile(ByVal fileName As String) As Integer
            If Not unlocked Then Return 0
            Dim local As String = ToLocalPath(fileName)
            Dim found As Match = Regex.Match(RunTool("pdfinfo", Quote(local)), "^Pages:\s+(\d+)", RegexOptions.Multiline)
            If Not found.Success Then Return 0
            documentPath = local
            pages = CInt(found.Groups(1).Value)
            Return 1
        End Function

        Public Function PageCount() As Integer
            If Not unlocked Then Return 0
            Return pages
        End Function

        ''' <summary>
        ''' Renders the pages first to last at the given dpi, each to a BMP named after the file with
        ''' the page number after its base name (temp.bmp gives temp3.bmp for page 3). Returns 1 when
        ''' every page was written, else 0.
        ''' </summary>
        Public Function RenderDocumentToFile(ByVal dpi As Integer, ByVal firstPage As Integer, ByVal lastPage As Integer, ByVal options As Integer, ByVal fileName As String) As Integer
            If Not unlocked OrElse documentPath Is Nothing Then Return 0
            Dim target As String = ToLocalPath(fileName)
            Dim png As String = Path.Combine(Path.GetTempPath(), "pdfpage" & Guid.NewGuid().ToString("N"))
            For page As Integer = firstPage To lastPage
                RunTool("pdftoppm", String.Format("-r {0} -f {1} -l {1} -singlefile -png {2} {3}", dpi, page, Quote(documentPath), Quote(png)))
                If Not File.Exists(png & ".png") Then Return 0
                Using img As Image = Image.FromFile(png & ".png")
                    img.Save(Path.Combine(Path.GetDirectoryName(target), Path.GetFileNameWithoutExtension(target) & page & Path.GetExtension(target)), ImageFormat.Bmp)
                End Using
                File.Delete(png & ".png")
            Next
            Return 1
        End Function

        Private Shared Function ToLocalPath(ByVal fileName As String) As String
            Return fileName.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Private Shared Function Quote(ByVal text As String) As String
            Return """" & text & """"
        End Function

        Private Shared Function RunTool(ByVal tool As String, ByVal arguments As String) As String
            Dim info As New Diagnostics.ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using run As Diagnostics.Process = Diagnostics.Process.Start(info)
                Dim output As String = run.StandardOutput.ReadToEnd()
                run.WaitForExit()
                Return output
            End Using
        End Function
    End Class

End Namespace
