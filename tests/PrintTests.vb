Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Xunit

Public Class PrintTests
    ''' <summary>Prints through Druck and the print dialog and returns the one page as an image.</summary>
    Private Function PrintedPage(form As NamensKartenDruck) As Image
        Dim controller As New PreviewPrintController()
        form.PrintDocument.PrintController = controller
        AnsweringOK(AddressOf form.cmdDruck.PerformClick)
        Return Assert.Single(controller.GetPreviewPageInfo()).Image
    End Function

    <Fact>
    Public Sub PrintsTheBackSideAboveTheCard()
        ResetSettings()
        Using form = OpenForm()
            form.radLinks.Checked = True
            form.txtORand.Text = "250"
            form.txtName.Text = "A"
            ' First a real job on the printer: ending the page must not fail.
            AnsweringOK(AddressOf form.cmdDruck.PerformClick)
            ' picHeight is 30 + 20. The back side starts at y = 50 - 301 + 250 + 10 = 9, the front
            ' card at 50 + 100 + 250 + 10 = 410, both at x = 10.
            Dim page = PrintedPage(form)
            ' The back side holds the capital A turned by 180 degrees, at 760..770, 251..281.
            Assert.True(IsColour(page, 10 + 765, 9 + 266, Color.Red))
            Assert.True(IsColour(page, 10 + 15, 410 + 25, Color.Red))
            Assert.True(IsColour(page, 10 + 15, 9 + 25, Color.White))

            form.chkBST.Checked = False
            page = PrintedPage(form)
            Assert.True(IsColour(page, 10 + 15, 260 + 25, Color.Red))
            Assert.False(IsColour(page, 10 + 765, 9 + 266, Color.Red))

            ' A gap that is no number counts as 0: the card starts at 50 + 0 + 250 + 10 = 310.
            form.chkBST.Checked = True
            form.txtAbstBlock.Text = "abc"
            page = PrintedPage(form)
            Assert.True(IsColour(page, 10 + 15, 310 + 25, Color.Red))
        End Using
    End Sub
End Class
