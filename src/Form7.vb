Option Explicit On
Public Class Form7
    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub KryptonPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles KryptonPanel.Paint

    End Sub
    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Saves the current choices into newsc, so Form7_Load restores them when the form is next
        ' loaded.
        updatevariables()
        Try
            ' Deletes the previous scan so a new one replaces it; any failure, such as the file
            ' not existing yet, is ignored and scanning continues.
            Kill(ProgramSettings.workdir & "scan.tif")
        Catch ex As Exception
        End Try

        With WTwain1
            .OpenSource()
            ' Unit 0 is the TWAIN code for inches, so the layout sizes below are in inches.
            .Unit = 0
            .Resolution = 300
            .IfDisableSourceAfterAcquire = True
            ' -1 is the TWAIN transfer count for accepting every page the source delivers.
            .XferCount = -1
            .IfAutoFeed = True
            ' With the source's own dialog, its settings apply and the combo choices below are not
            ' sent.
            If Check1.Checked Then
                .IfShowUI = True
                .AcquireImage()
            Else
                .IfShowUI = False
                ' The combo index is passed straight through, so the list order must match the
                ' source's pixel type numbering.
                .PixelType = combo2.SelectedIndex
                ' Index 0 is flatbed, 1 is single-sided feeder and 2 is double-sided feeder; any
                ' other index leaves both settings unchanged.
                Select Case combo4.SelectedIndex
                    Case 0
                        .IfFeederEnabled = False
                        .IfDuplexEnabled = False
                    Case 1
                        .IfFeederEnabled = True
                        .IfDuplexEnabled = False
                    Case 2
                        .IfFeederEnabled = True
                        .IfDuplexEnabled = True
                End Select
                Select Case combo3.SelectedIndex
                    Case 0
                        .SetImageLayout(0, 0, 8.26, 11.68)
                    Case 1
                        .SetImageLayout(0, 0, 8.5, 11#)
                    Case 2
                        .SetImageLayout(0, 0, 8.5, 14#)
                End Select
                .AcquireImage()
                Me.Text = .ErrorString
            End If
        End With
    End Sub
    Private Sub updatevariables()
        newsc.color = combo2.SelectedIndex
        newsc.paper = combo3.SelectedIndex
        newsc.adf = combo4.SelectedIndex
        newsc.UseDialog = Check1.Checked
    End Sub

    ''' <summary>
    ''' Runs once after the last page: all pages go into one TIFF at the path deleted earlier. The
    ''' buffer is then cleared so old pages are not added to the next scan, and the main form loads
    ''' the file.
    ''' </summary>
    Private Sub WTwain1_OnPostAllTransfers(ByVal sender As Object, ByVal e As System.EventArgs) Handles WTwain1.OnPostAllTransfers
        WTwain1.SaveAllAsMultiPageTIFF(ProgramSettings.workdir & "scan.tif")
        WTwain1.RemoveAllImages()
        form1.oForm.LoadScan()
        Me.Hide()
    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Me.Hide()

    End Sub

    Private Sub WTwain1_OnPostTransfer(ByVal sender As Object, ByVal e As System.EventArgs) Handles WTwain1.OnPostTransfer

    End Sub

    Private Sub Form7_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KryptonLabel5.Text = WTwain1.DefaultSourceName
        combo2.SelectedIndex = newsc.color
        combo3.SelectedIndex = newsc.paper
        combo4.SelectedIndex = newsc.adf
        Check1.Checked = newsc.UseDialog
    End Sub

    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click

        ' After the user picks a scanner, the label is refreshed with the new default source name.
        WTwain1.SelectSource()
        KryptonLabel5.Text = WTwain1.DefaultSourceName

    End Sub
End Class
