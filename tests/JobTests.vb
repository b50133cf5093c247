Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The jobs of the form. The test glyphs are 150 px high: at the default size 6 a glyph is 30 px
''' high and A, B and b are 10 px wide, the space 20.
''' </summary>
Public Class JobTests
    ''' <summary>xunit makes a new instance for each test, so each starts from the default settings.</summary>
    Public Sub New()
        ' ResetSettings writes one key before deleting the whole NKD section, so the delete always
        ' finds a section to remove and the form reads no stored values.
        ResetSettings()
    End Sub

    <Fact>
    Public Sub TypingDrawsEachGlyph()
        Using form = OpenForm()
            ' Left alignment puts the name at x = 10 whatever its width, so the pixel checks below
            ' do not depend on the card width.
            form.radLinks.Checked = True
            ' Setting the text redraws the preview; an empty list means typing known characters
            ' opens no dialog at all.
            Assert.Empty(AnsweringOK(Sub() form.txtName.Text = "A b"))
            ' A from x = 10, the space from 25, b from 50; y from 10.
            Assert.True(IsColour(form.PicBox.Image, 15, 25, Color.Red))
            ' y = 5 is above the glyphs, which start at y = 10, so the margin stays white.
            Assert.True(IsColour(form.PicBox.Image, 15, 5, Color.White))
            ' The space covers 25..45 and is transparent, so x = 35 shows the white card through
            ' it.
            Assert.True(IsColour(form.PicBox.Image, 35, 25, Color.White))
            Assert.True(IsColour(form.PicBox.Image, 55, 25, Color.Blue))
            ' Clearing the name redraws an empty card, so the red of A at (15, 25) is gone.
            form.txtName.Text = ""
            Assert.True(IsColour(form.PicBox.Image, 15, 25, Color.White))
        End Using
    End Sub

    <Fact>
    Public Sub UnknownCharacterIsReportedAndRemoved()
        Using form = OpenForm()
            form.radLinks.Checked = True
            ' "#" appears twice, yet only one message is expected, and it names the character.
            Dim seen = AnsweringOK(Sub() form.txtName.Text = "A#b#")
            Assert.Equal({"Achtung: Das Zeichen  # wurde nicht gefunden."}, seen)
            ' Both "#" are removed from the box, not only the first.
            Assert.Equal("Ab", form.txtName.Text)
            Assert.True(IsColour(form.PicBox.Image, 15, 25, Color.Red))
            ' With "#" gone, b follows A directly: A at 10..20, a 5 px gap, then b at 25..35, so x
            ' = 30 is blue.
            Assert.True(IsColour(form.PicBox.Image, 30, 25, Color.Blue))
        End Using
    End Sub

    <Fact>
    Public Sub ScrollingSetsTheFontSize()
        Using form = OpenForm()
            form.radLinks.Checked = True
            form.txtName.Text = "A"
            ' Setting Value from code does not raise Scroll, so OnScroll is invoked as a user drag
            ' would, which updates the label, the preview and the setting.
            form.trBar.Value = 12
            GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.trBar, {EventArgs.Empty})
            Assert.Equal("12", form.lblSG.Text)
            ' At size 12 the glyph is 20 by 60.
            Assert.True(IsColour(form.PicBox.Image, 25, 65, Color.Red))
            Assert.Equal("12", GetSetting("NKD", "CONFIG", "SG"))
        End Using
    End Sub

    <Fact>
    Public Sub AlignmentMovesTheName()
        Using form = OpenForm()
            ' After the run x is 25.
            form.txtName.Text = "A"
            form.radLinks.Checked = True
            Assert.True(IsColour(form.PicBox.Image, 15, 25, Color.Red))
            Assert.Equal("LI", GetSetting("NKD", "CONFIG", "AL"))
            ' Moved by 790 - 25 - 5 = 760.
            form.radRechts.Checked = True
            ' A now covers 770..780: x = 772 is inside it and x = 782 is past its right edge.
            Assert.True(IsColour(form.PicBox.Image, 772, 25, Color.Red))
            Assert.False(IsColour(form.PicBox.Image, 782, 25, Color.Red))
            ' The old drawing at x = 15 must be cleared, not left beside the moved one.
            Assert.False(IsColour(form.PicBox.Image, 15, 25, Color.Red))
            Assert.Equal("RE", GetSetting("NKD", "CONFIG", "AL"))
            ' Moved by (790 - 25) / 2, rounded to 382.
            form.radCenter.Checked = True
            ' A covers 392..402 here, so x = 397 is inside it.
            Assert.True(IsColour(form.PicBox.Image, 397, 25, Color.Red))
            Assert.Equal("CE", GetSetting("NKD", "CONFIG", "AL"))
        End Using
    End Sub

    <Fact>
    Public Sub BackSideShowsTheCapitalsTurned()
        Using form = OpenForm()
            form.radLinks.Checked = True
            form.txtName.Text = "b"
            ' The back side draws the lowercase b as the capital B, which is green in the test
            ' glyphs.
            form.cmdRückseite.PerformClick()
            Assert.Equal("Normalansicht", form.cmdRückseite.Text)
            ' A lower child index is nearer the front, so the mirror box now lies over PicBox.
            Assert.True(form.Controls.GetChildIndex(form.picBlockSpiegel) < form.Controls.GetChildIndex(form.PicBox))
            ' B, drawn at 10..20, 10..40, is turned into 760..770, 251..281.
            Assert.True(IsColour(form.picBlockSpiegel.Image, 765, 266, Color.Lime))
            ' The turned card holds nothing at the glyph's front position.
            Assert.False(IsColour(form.picBlockSpiegel.Image, 15, 25, Color.Lime))
            form.cmdRückseite.PerformClick()
            Assert.Equal("Rückseite anzeigen", form.cmdRückseite.Text)
            Assert.True(form.Controls.GetChildIndex(form.PicBox) < form.Controls.GetChildIndex(form.picBlockSpiegel))
        End Using
    End Sub

    <Fact>
    Public Sub ExportSavesTheCardAsJpeg()
        Using form = OpenForm()
            form.txtName.Text = "A!b"
            ' At size 30: A at 10..60, "!" at 65..165, b at 170..220; x = 225, picHeight = 170.
            Using image = Export(form, "Ab.jpg")
                ' The export is cut to the name: its width is the final x, 225, and its height is
                ' picHeight, 170.
                Assert.Equal(New Size(225, 170), image.Size)
                Assert.True(IsColour(image, 35, 85, Color.Red))
                Assert.True(IsColour(image, 195, 85, Color.Blue))
            End Using
            ' Export draws at its own size 30 but leaves the form's size, alignment and name as
            ' they were.
            Assert.Equal("6", form.lblSG.Text)
            Assert.True(form.radCenter.Checked)
            Assert.Equal("A!b", form.txtName.Text)

            form.cmdRückseite.PerformClick()
            Using image = Export(form, "AB-Blockbuchstaben.jpg")
                ' On the back side b becomes B, at 170..220, so x = 195 is green.
                Assert.True(IsColour(image, 195, 85, Color.Lime))
            End Using
            Assert.Equal("A!b", form.txtName.Text)
        End Using
    End Sub

    Private Function Export(form As NamensKartenDruck, name As String) As Bitmap
        ' AcceptButton clicks the save dialog's default button, so the file name the form proposed
        ' is used.
        Answering(AddressOf form.cmdExport.PerformClick, Sub(dialog) dialog.AcceptButton.PerformClick())
        ' Deleted before any check: Mono's save dialog can hang making thumbnails of a JPEG left in the folder.
        Dim bytes = File.ReadAllBytes(form.SaveFileDialog.FileName)
        File.Delete(form.SaveFileDialog.FileName)
        Assert.Equal(name, Path.GetFileName(form.SaveFileDialog.FileName))
        ' The bytes were read before the delete, so the bitmap does not need the file.
        Return New Bitmap(New MemoryStream(bytes))
    End Function

    <Fact>
    Public Sub TopMarginIsChecked()
        Using form = OpenForm()
            ' The box gets the focus first so that moving the focus away runs its check.
            form.txtORand.Focus()
            form.txtORand.Text = "5a"
            ' "5a" is no number: one error message is shown and the box falls back to 20.
            Assert.Equal({"Fehler: Ungültiger Wert!"}, AnsweringOK(Sub() form.txtName.Focus()))
            Assert.Equal("20", form.txtORand.Text)
            form.txtORand.Focus()
            form.txtORand.Text = "70"
            ' A valid margin opens no dialog and is stored under OR when the focus leaves.
            Assert.Empty(AnsweringOK(Sub() form.txtName.Focus()))
            Assert.Equal("70", GetSetting("NKD", "CONFIG", "OR"))
        End Using
    End Sub

    <Fact>
    Public Sub StandardSettingsAreSetAndStored()
        Using form = OpenForm()
            form.trBar.Value = 20
            form.radRechts.Checked = True
            form.txtORand.Text = "7"
            form.txtAbstBlock.Text = "9"
            form.chkBST.Checked = False
            ' Each control was moved away from its default first, so every assertion below shows a
            ' value the button set.
            form.cmdStandard.PerformClick()
            Assert.Equal(6, form.trBar.Value)
            Assert.Equal("6", form.lblSG.Text)
            Assert.True(form.radCenter.Checked)
            Assert.Equal("50", form.txtORand.Text)
            Assert.Equal("100", form.txtAbstBlock.Text)
            Assert.True(form.chkBST.Checked)
            Assert.Equal({"6", "CE", "50", "100", "True"},
                         From key In {"SG", "AL", "OR", "AB", "BS"} Select GetSetting("NKD", "CONFIG", key))
        End Using
    End Sub

    <Fact>
    Public Sub BackSideBoxEnablesTheGap()
        Using form = OpenForm()
            ' Unchecking disables the gap box and stores "False" under BS right away.
            form.chkBST.Checked = False
            Assert.False(form.txtAbstBlock.Enabled)
            Assert.Equal("False", GetSetting("NKD", "CONFIG", "BS"))
            form.chkBST.Checked = True
            Assert.True(form.txtAbstBlock.Enabled)
            Assert.Equal("True", GetSetting("NKD", "CONFIG", "BS"))
            form.txtAbstBlock.Focus()
            form.txtAbstBlock.Text = "77"
            ' The gap is stored under AB only when the focus leaves its box.
            form.txtName.Focus()
            Assert.Equal("77", GetSetting("NKD", "CONFIG", "AB"))
        End Using
    End Sub

    <Fact>
    Public Sub PreviewCanBeSwitchedOff()
        Using form = OpenForm()
            form.radLinks.Checked = True
            form.chkAutoPreview.Checked = False
            form.txtName.Text = "A"
            ' With the preview off, typing leaves the card blank.
            Assert.False(IsColour(form.PicBox.Image, 15, 25, Color.Red))
            form.chkAutoPreview.Checked = True
            ' Switching the preview back on redraws the current name without any new typing.
            Assert.True(IsColour(form.PicBox.Image, 15, 25, Color.Red))
        End Using
    End Sub
End Class
