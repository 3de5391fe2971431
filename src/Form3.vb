Imports System.Net
Imports System.IO
Imports System.Threading

''' <summary>
''' Reads a web listing of downloadable language zip files into a list, lets the user pick one,
''' downloads it into the language folder, then restarts the application.
''' </summary>
Public Class Form3


    Private Sub KryptonPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles KryptonPanel.Paint

    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' The label mirrors the selected list entry; the text None means there is nothing to
        ' download, so the handler returns early.
        If KryptonLabel2.Text = "None" Then Exit Sub

        ' Selecting the code eng, for example, builds the address ending in ocr-lang/eng.zip.
        Dim DLink As String = "http://www.quickpdflibrary.com/ocr-lang/" & KryptonLabel2.Text & ".zip"
        KryptonLabel3.Visible = True
        ' Lets the label repaint before the download blocks the UI thread.
        Application.DoEvents()


        Dim FileName As String = String.Empty


        Try
            Dim aFile As New WebClient()
            ' The saved name is the text after the last slash, for example eng.zip, placed
            ' directly in the language folder.
            FileName = DLink.Substring(DLink.LastIndexOf("/") + 1)

            aFile.DownloadFile(DLink, ProgramSettings.LangFolder & "\" & FileName)
        Catch ex As Exception
            Console.WriteLine("Error accessing resource at Line # 27 Code : " & DLink + " ==> " + ex.Message)
            ' On failure the progress label is hidden and the handler returns before the restart.
            KryptonLabel3.Visible = False
            MsgBox("Could not download " & FileName & ": " & ex.Message)
            Exit Sub
        End Try

        KryptonLabel3.Text = "All done! Please restart the application."
        Application.DoEvents()
        ' Keeps the message on screen for three seconds before the application relaunches itself.
        Thread.Sleep(3000)
        Application.Restart()
    End Sub

    'try to find languages to download
    Private Sub Form3_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Shown fires after the form is visible, so this status text appears before the blocking
        ' page read starts.
        Label1.Text = "Reading internet..."
        Application.DoEvents()

        'Load a list of possible languages to download
        Try
            downloadlang("http://www.quickpdflibrary.com/ocr-lang/")
            Label1.Text = "Found languages"
            ' The link is revealed only when the listing was read without an exception.
            KryptonLinkLabel1.Visible = True
        Catch ex As Exception
            MsgBox("Could not connect to the internet.")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the page line by line and adds one three-character code for each line containing .zip;
    ''' matching ignores case and counts only the first match per line.
    ''' </summary>
    Sub downloadlang(ByVal MyUrl As String)
        Dim WebClient As New WebClient
        Dim NewFileName As String = String.Empty
        Dim Start As Integer = 0
        Dim readme As Stream = Nothing
        Try
            ' read HTML page source. 
            WebClient.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; " & _
                              "Windows NT 5.2; .NET CLR 1.0.3705;)")
            readme = WebClient.OpenRead(MyUrl)
            Dim sr As StreamReader = New StreamReader(readme)
            Dim line As String
            line = sr.ReadLine()
            ' Read lines from the page until the end 
            ' of the page is reached. 
            Do While Not line Is Nothing
                If Not line.Trim.Equals(String.Empty) Then
                    ' InStr is 1-based, so Start is the position of the dot in .zip, or 0 when
                    ' absent.
                    Start = InStr(line, ".zip", CompareMethod.Text)
                    If Start <> 0 Then
                        ' If the dot is at 1-based position 10, the zero-based start 6 gives the
                        ' three characters just before it, such as eng; fewer than three
                        ' characters before it throws, and the exception reaches the caller.
                        NewFileName = line.Substring(Start - 4, 3)
                        ListBox1.Items.Add(NewFileName)
                    End If

                End If
                line = sr.ReadLine()
            Loop
        Catch
            ' The caller tells the user, and does not report languages found.
            Throw
        Finally
            ' Runs whether or not reading failed, so the stream and client are released on both
            ' paths.
            If readme IsNot Nothing Then readme.Close()
            WebClient.Dispose()
        End Try
    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Me.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Copies the chosen code into the label that the download button reads.
        KryptonLabel2.Text = ListBox1.Text
    End Sub

    'more languages
    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked
        Process.Start("https://help.example/ocr/How-to-add-more-languages")
    End Sub

End Class
