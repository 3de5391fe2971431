Public Class Form6


    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Sets the shared flag to True; this handler never resets it.
        ProgramSettings.stopper = True
    End Sub
End Class
