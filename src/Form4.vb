''' <summary>
''' Keeps a list of "find = replace" rules in resource.txt beside the executable and applies them to
''' Form1's text. On load, the box is filled from the file and the checkbox from the PostCleanup
''' setting. Saving writes both back, and a failed write keeps the form open. PostProc reads the
''' rules from the box, so unsaved edits also take effect.
''' </summary>
Public Class Form4
    Private Sub KryptonButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click

        ' Rereads the saved file before closing. A missing or unreadable file is ignored.
        Try
            Dim sr As IO.TextReader = IO.File.OpenText(Application.StartupPath & "\resource.txt")
            TextBox1.Text = sr.ReadToEnd
            sr.Close()
        Catch exp As Exception
        End Try

        Me.Close()

    End Sub
    Private Sub KryptonButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click

        Try
            ' CreateText replaces the whole file, and WriteLine adds a trailing line break after
            ' the box's text.
            Dim sw As IO.TextWriter = IO.File.CreateText(Application.StartupPath & "\resource.txt")
            sw.WriteLine(TextBox1.Text)
            sw.Flush()
            sw.Close()
        Catch exp As Exception
            ' The form stays open with the edits, so the user can try again or Reset.
            MsgBox(exp.Message)
            Exit Sub
        End Try

        'set options
        My.Settings.PostCleanup = Me.CheckBox1.Checked

        Me.Close()

    End Sub
    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'get resource data (words to ignore)
        Try
            Dim sr As IO.TextReader = IO.File.OpenText(Application.StartupPath & "\resource.txt")
            TextBox1.Text = sr.ReadToEnd
            sr.Close()
        Catch exp As Exception
        End Try

        'set options
        Me.CheckBox1.Checked = My.Settings.PostCleanup

    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    Public Sub PostProc()

        Dim ret As String = Form1.TextBox1.Text
        Dim i As Integer
        Dim extract As String
        Dim replace As String

        For Each l As String In TextBox1.Lines

            Dim s As String = Trim(l)

            If s <> String.Empty Then

                ' For "colour = color", i is 7. So extract is "colour", and the text from index 8,
                ' trimmed, gives "color". "a =" yields an empty replacement, which deletes every
                ' "a".
                i = InStr(s, " =", CompareMethod.Text)

                If i > 0 Then

                    extract = Trim(s.Substring(0, i - 1))
                    replace = Trim(s.Substring(i + 1, s.Length - i - 1))

                    ' Rules run in line order on the running result, so a later rule can rewrite
                    ' an earlier rule's output. The match is exact and case-sensitive.
                    ret = ret.Replace(extract, replace)

                End If

            End If

        Next

        Form1.TextBox1.Text = ret

    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked

        'Post proc
        PostProc()

        Me.Close()

    End Sub

End Class
