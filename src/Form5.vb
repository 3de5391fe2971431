Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        TextBox1.Text = Web1.DocumentText

    End Sub
    Private Sub Web1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web1.DocumentCompleted

        ' Shows the page's visible text once loaded, while the button shows the raw HTML. A framed
        ' page or a document that is not HTML has no body, and then the text box stays as it is.
        If Web1.Document.Body IsNot Nothing Then TextBox1.Text = Web1.Document.Body.InnerText

    End Sub
End Class
