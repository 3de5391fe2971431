Imports System

Module Module1

    Public AppData As String
    Public TessPath As String
    Public LangCode As String
    Public LangFolder As String

    Public TessExe As String = "tesseract.exe"
    Public InBmp As String = "ocr.bmp"

    Public CurrentFilename As String
    Public CurrentPage As String
    Public TotalPages As Integer

    Public resampled As Boolean
    Public pdfmode As Boolean
    Public pdf_pages As Integer

    Public LabelCnt As Integer

    Public langarray(100) As String
    Public langcnt As Integer
    Public r As Integer
    Public i As Integer

    Public SetScanDefaults As Integer


    Public Sub addlang(ByVal newlang As String)
        Dim found As Boolean
        found = False


        ' "eng" is never stored, so langarray holds only the extra languages.
        If newlang = "eng" Then Exit Sub

        For r = 0 To langcnt
            If langarray(r) = newlang Then
                found = True
            End If
        Next
        ' Only unseen codes are added, each at index langcnt, so slots 0 to langcnt-1 stay filled
        ' in the order added.
        If found = False Then
            langarray(langcnt) = newlang
            langcnt = langcnt + 1
        End If

    End Sub


End Module
