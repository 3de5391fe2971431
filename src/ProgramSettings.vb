Imports System

Module ProgramSettings

    Public workdir As String
    Public TessPath As String
    Public language As String
    Public LangFolder As String

    Public TessExe As String = "tesseract.exe"
    Public InBmp As String = "ocr.bmp"

    Public scanname As String
    Public scanpage As Integer
    Public maxpages As Integer

    Public resampled As Boolean
    Public pdfmode As Boolean
    Public pdf_pages As Integer

    Public LabelCnt As Integer

    Public langlist(100) As String
    Public langcount As Integer
    Public r As Integer
    Public i As Integer

    Public SetScanDefaults As Integer
    Public ocrdir As String
    ' Set by the OCR All Pages progress window; the page loop stops before its next page.
    Public stopper As Boolean
    Public fontdialog As FontDialog

    ''' <summary>Creates the font dialog that Change Font shows.</summary>
    Public Sub loadneeded()
        fontdialog = New FontDialog()
    End Sub

    ''' <summary>
    ''' Shows the font dialog and returns a copy of the chosen font, which the dialog does not
    ''' dispose when it is used again. Cancel throws, so the callers assign nothing and the text
    ''' boxes keep their fonts.
    ''' </summary>
    Public Function FontDlg(ByVal dialog As FontDialog) As Font
        If dialog.ShowDialog() <> DialogResult.OK Then Throw New OperationCanceledException("No font was chosen.")
        Return New Font(dialog.Font, dialog.Font.Style)
    End Function


    Public Sub ReadALanguage(ByVal newlang As String)
        Dim found As Boolean
        found = False


        ' "eng" is never stored, so langlist holds only the extra languages.
        If newlang = "eng" Then Exit Sub

        For r = 0 To langcount
            If langlist(r) = newlang Then
                found = True
            End If
        Next
        ' Only unseen codes are added, each at index langcount, so slots 0 to langcount-1 stay filled
        ' in the order added.
        If found = False Then
            langlist(langcount) = newlang
            langcount = langcount + 1
        End If

    End Sub


End Module
