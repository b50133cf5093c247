' Builds a name card preview by finding one PNG glyph per character in the PNG folder next to the
' application, scaling each glyph and stamping the glyphs left to right onto a background image in
' PicBox, then moving the finished row to the chosen alignment. Event handlers go through
' createOBPreview. When bolBlock is set, it first renders an uppercase version and rotates it 180
' degrees into picBlockSpiegel, then renders the normal front. The fields x and picHeight carry
' the size of the last render into printing and JPEG export. Settings are read from and saved to
' the VB settings store under "NKD"/"CONFIG", and bolLoad holds back rendering and saving until
' Load has finished.
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class NamensKartenDruck
    Private strPNGPath As String
    ''' <summary>
    ''' Drawing cursor for the next glyph. After a render it holds the row's right edge plus a 5
    ''' pixel gap, which the alignment offsets and the export width are based on.
    ''' </summary>
    Private x, y As Integer
    ''' <summary>
    ''' Trackbar value divided by 30. A value of 6 gives 0.2, so a 100 pixel glyph is drawn 20
    ''' pixels wide.
    ''' </summary>
    Private Skalierung As Double
    ''' <summary>
    ''' True from construction until the end of Load. CreatePreview and einstellungenSichern return
    ''' at once while it is set, so filling the controls in Load neither renders nor overwrites the
    ''' stored settings.
    ''' </summary>
    Private bolLoad As Boolean = True
    ''' <summary>
    ''' Overwritten for every character, so after a render it is the last glyph's scaled height plus
    ''' 20.
    ''' </summary>
    Private picHeight As Integer
    ''' <summary>
    ''' Decides whether createOBPreview also renders the mirrored block-letter back side.
    ''' SwitchPreview toggles it.
    ''' </summary>
    Private bolBlock As Boolean


    Private Sub NamensKartenDruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The stored string is converted implicitly, and it must lie within the trackbar's Minimum
        ' to Maximum range.
        trBar.Value = GetSetting("NKD", "CONFIG", "SG", "6")
        lblSG.Text = trBar.Value

        Dim gsAlign As String = GetSetting("NKD", "CONFIG", "AL", "CE")

        ' A stored code that matches no case leaves the radio buttons as they were designed.
        Select Case gsAlign
            Case "CE"
                'Zentriert
                radCenter.Checked = True
            Case "RE"
                'Rechts
                radRechts.Checked = True
            Case "LI"
                'Links
                radLinks.Checked = True
        End Select

        'Startwerte angeben
        txtORand.Text = GetSetting("NKD", "CONFIG", "OR", "50")
        txtAbstBlock.Text = GetSetting("NKD", "CONFIG", "AB", "100")

        ' The default CStr(True) is "True", which CBool reads back.
        chkBST.Checked = CBool(GetSetting("NKD", "CONFIG", "BS", CStr(True)))

        'Verzeichnis Für die Font-PNGs setzen.  
        strPNGPath = My.Application.Info.DirectoryPath & "\PNG"

        ' Checked while bolLoad is still set. End stops the process at once, so no render ever
        ' runs without the glyph folder.
        If Directory.Exists(strPNGPath) = False Then
            MsgBox("Das Fontverzeichnis " & strPNGPath & " existiert nicht." & vbCrLf & "Das Programm wird beendet", MsgBoxStyle.Critical, "Fehler")
            End
        End If


        ' Only from here on do control changes render and save.
        bolLoad = False
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Every edit re-renders the whole card, but only while auto preview is on.
        createOBPreview()
    End Sub

    ''' <summary>
    ''' Block uppercases the text first. Each call resets the cursor to (10, 10) and the background
    ''' to bgg.png before stamping glyphs.
    ''' </summary>
    Sub CreatePreview(ByVal Block As Boolean)

        If bolLoad = True Then Return

        Dim objStream As FileStream
        Dim BMPImg, FormImg As Bitmap
        Dim BMPDImg As Bitmap

        Dim objDir As New DirectoryInfo(strPNGPath)
        Dim fiPNG As FileInfo() = objDir.GetFiles("*.png")

        Dim i As Integer
        Dim strName As String
        Dim strSearch As String = ""
        Dim strNamePart As String
        Dim strBuchstabe As String


        If Block = True Then
            strName = UCase(txtName.Text)
        Else
            strName = txtName.Text
        End If

        x = 10
        y = 10

        ' The reset happens before the empty check, so clearing the name leaves a blank card.
        clearimage("bgg.png")


        If txtName.Text.Length = 0 Then Return

        For i = 0 To strName.Length - 1
            strSearch = ""
            strNamePart = strName.Substring(i, 1)
            ' A character equal to its own uppercase form (capitals, digits, punctuation) looks up
            ' "<char>.png". Any other looks up "<char>k.png", so "a" looks up "ak.png".
            If strNamePart = UCase(strNamePart) Then
                strSearch = strNamePart & ".png"
            Else
                strSearch = strNamePart & "k.png"
            End If

            ' A missing glyph file sends the character to the special-name mapping below.
            If File.Exists(strPNGPath & "\" & strSearch) = False Then strSearch = ""

            If strSearch = "" Then
                strBuchstabe = strNamePart
                'Sonderbuchstaben für Dateinamen anpassen

                Select Case strBuchstabe
                    Case "!"
                        strSearch = "RZ.png"
                    Case "?"
                        strSearch = "FZ.png"
                    Case ":"
                        strSearch = "DP.png"
                    Case ";"
                        strSearch = "SS.png"
                    Case " "
                        strSearch = "SP.png"
                    Case Chr(34)
                        strSearch = "AZ.png"
                End Select

            End If


            ' Replace removes every occurrence of the character, so "Anna#" becomes "Anna". The
            ' TextChanged event this raises re-renders without it, and Exit Sub drops the
            ' half-finished pass.
            If strSearch = "" Then
                MsgBox("Das Zeichen  " & strNamePart & " wurde nicht gefunden.", MsgBoxStyle.Information, "Achtung")
                txtName.Text = Replace(txtName.Text, strNamePart, "")
                Exit Sub
            End If

            ' Every glyph is read from disk again for every character on every render.
            objStream = New FileStream(strPNGPath & "\" & strSearch, FileMode.Open, FileAccess.Read)
            BMPImg = New Bitmap(objStream)
            objStream.Close()

            ' Read from the label rather than the trackbar, so export can raise the size by
            ' changing only the label.
            Skalierung = Val(lblSG.Text) / 30
            BMPImg = ResizeImage(BMPImg, Skalierung)

            'Zeichen in die Namenskarte setzen
            BMPDImg = PicBox.Image
            Using objDFormGrafic = Graphics.FromImage(BMPDImg)
                objDFormGrafic.DrawImage(BMPImg, x, y, BMPImg.Width, BMPImg.Height)
            End Using
            PicBox.Image = BMPDImg

            'X für nächstes Zeichen weitersetzen
            x = x + BMPImg.Width + 5
            ' A 150 pixel glyph at scale 0.2 is 30 high, so picHeight becomes 50.
            picHeight = BMPImg.Height + 20

        Next

        'Linksbündig 
        If radRechts.Checked = True Then
            FormImg = PicBox.Image
            BMPDImg = New Bitmap(PicBox.Image.Width, PicBox.Image.Height)

            Using objDFormGrafic = Graphics.FromImage(BMPDImg)

                objDFormGrafic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                objDFormGrafic.DrawImage(FormImg, New Rectangle(0, 0, FormImg.Width, FormImg.Height))

            End Using

            clearimage("bg.png")
            PicBox.Image = BMPDImg
        End If

        'Rechtsbündig
        If radRechts.Checked = True Then
            FormImg = PicBox.Image
            BMPDImg = New Bitmap(PicBox.Image.Width, PicBox.Image.Height)

            Using objDFormGrafic = Graphics.FromImage(BMPDImg)

                objDFormGrafic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                objDFormGrafic.DrawImage(FormImg, New Rectangle(790 - x - 5, 0, FormImg.Width, FormImg.Height))

            End Using

            clearimage("bg.png")
            PicBox.Image = BMPDImg
        End If

        'Zentriert
        If radCenter.Checked = True Then
            FormImg = PicBox.Image
            BMPDImg = New Bitmap(PicBox.Image.Width, PicBox.Image.Height)

            Using objDFormGrafic = Graphics.FromImage(BMPDImg)

                objDFormGrafic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                objDFormGrafic.DrawImage(FormImg, New Rectangle((790 - x) / 2, 0, FormImg.Width, FormImg.Height))

            End Using

            clearimage("bg.png")
            PicBox.Image = BMPDImg
        End If

    End Sub

    ''' <summary>
    ''' Loads the named background and swaps it into PicBox. The old image is detached before it is
    ''' disposed, so the control never shows a disposed bitmap.
    ''' </summary>
    Sub clearimage(ByVal bgfile As String)
        Dim objStream As FileStream
        objStream = New FileStream(strPNGPath & "\" & bgfile, FileMode.Open, FileAccess.Read)
        Dim BMPImg As Bitmap
        BMPImg = New Bitmap(objStream)
        objStream.Close()

        Dim oldImg As Image = PicBox.Image
        PicBox.Image = Nothing
        PicBox.Image = BMPImg
        If oldImg IsNot Nothing Then oldImg.Dispose()

    End Sub

    Sub clearimageBlock(ByVal bgfile As String)
        Dim objStream As FileStream
        objStream = New FileStream(strPNGPath & "\" & bgfile, FileMode.Open, FileAccess.Read)
        Dim BMPImg As Bitmap
        BMPImg = New Bitmap(objStream)
        objStream.Close()

        picBlockSpiegel.Image = Nothing
        picBlockSpiegel.Image = BMPImg

    End Sub

    ''' <summary>
    ''' Multiplies both dimensions by skale, so 100×150 at 0.2 gives 20×30. A scale that makes
    ''' either dimension 0 makes the Bitmap constructor throw.
    ''' </summary>
    Function ResizeImage(ByVal bmp As System.Drawing.Image, ByVal skale As Double)
        Dim NewWidth As Integer = bmp.Width * skale
        Dim NewHeight As Integer = bmp.Height * skale
        Dim ResizedBmp As New Bitmap(NewWidth, NewHeight)

        Using graphic = Graphics.FromImage(ResizedBmp)
            graphic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            graphic.DrawImage(bmp, New Rectangle(0, 0, NewWidth, NewHeight))
        End Using

        Return ResizedBmp
    End Function

    ''' <summary>
    ''' The label is updated first because CreatePreview reads the size from it.
    ''' </summary>
    Private Sub trBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trBar.Scroll
        lblSG.Text = trBar.Value

        createOBPreview()
        einstellungenSichern()

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button losing its check and for the one gaining it, so changing
    ''' the alignment renders and saves twice.
    ''' </summary>
    Private Sub radLinks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLinks.CheckedChanged
        createOBPreview()

        einstellungenSichern()

    End Sub

    Private Sub radRechts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radRechts.CheckedChanged
        createOBPreview()

        einstellungenSichern()
    End Sub

    Private Sub radCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCenter.CheckedChanged
        createOBPreview()

        einstellungenSichern()
    End Sub

    ''' <summary>
    ''' Settings are already saved on each change, so ending here loses nothing stored.
    ''' </summary>
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        End
    End Sub

    ''' <summary>
    ''' Format(Val(text), "") must give back the text exactly, so "12abc" (Val gives 12) and
    ''' out-of-range values are rejected and replaced with 20.
    ''' </summary>
    Private Sub txtORand_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtORand.LostFocus
        If Val(txtORand.Text) < 0 Or Val(txtORand.Text) > 250 Or Format(Val(txtORand.Text), "") <> txtORand.Text Then
            MsgBox("Ungültiger Wert!", MsgBoxStyle.Information, "Fehler")
            txtORand.Text = 20

        End If
        createOBPreview()

        einstellungenSichern()

    End Sub

    ''' <summary>
    ''' Forces a block render so that picBlockSpiegel is current, then restores bolBlock. The local
    ''' x hides the field.
    ''' </summary>
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Dim graphic As Graphics = e.Graphics

        Dim objImg As Image
        Dim x As Integer

        Dim ypos As Integer = 0

        Dim orgBlock As Boolean = bolBlock

        bolBlock = True
        createOBPreview()

        x = 0

        ypos = Val(txtORand.Text) + 10

        If chkBST.Checked Then
            objImg = picBlockSpiegel.Image

            ' 301 is the height of the mirrored bitmap. With picHeight 80 and a margin of 50, the
            ' back side's rectangle starts at 80 − 301 + 60 = −161.
            ypos = picHeight - 301 + Val(txtORand.Text) + 10

            If radLinks.Checked Then x = 10    'x ändern, wenn linksbündig, sonst bein zentriert bleiben

            Dim rectBlock As New Rectangle(10, ypos, objImg.Width, objImg.Height)

            graphic.DrawImage(objImg, rectBlock)
            ' The front card goes below the back side. With 80 + 100 + 50 + 10 it starts at 240.
            ' Val reads a gap that is no number as 0.
            ypos = picHeight + Val(txtAbstBlock.Text) + CDbl(txtORand.Text) + 10    '2. Namenskarte aus zu druckende Hämöe positionieren
        End If

        objImg = PicBox.Image

        ' Otherwise x stays 0, because CreatePreview has already placed the row within the image.
        If radLinks.Checked = True Then x = 10
        Dim rectName As New Rectangle(x, ypos, objImg.Width, objImg.Height)
        graphic.DrawImage(objImg, rectName)

        bolBlock = orgBlock

    End Sub

    Private Sub cmdDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruck.Click

        ' If auto preview was off, checking it fires CheckedChanged and renders, so printing uses
        ' current images.
        chkAutoPreview.Checked = True

        ' Cancelling the dialog leaves the form unchanged.
        If Not PrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Sub

        With PrintDocument
            .PrinterSettings = PrintDialog.PrinterSettings
            .DocumentName = "Namenskarte: " & UCase(txtName.Text)
            .Print()
        End With

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click

        chkAutoPreview.Checked = True

        Dim gAlign As String = "LI"

        Dim ImgExport As System.Drawing.Image
        Dim bmpImgExport As Bitmap
        Dim orgText As String = txtName.Text

        ' Export works this way: it saves the size, sets the label to the trackbar maximum, forces
        ' left alignment, renders, saves an x by picHeight JPEG, and then restores the size,
        ' alignment and text.
        Dim orgFontSize As Integer = Val(lblSG.Text)

        'Font auf Maximum setzen
        lblSG.Text = trBar.Maximum

        'Wenn Blockbuchstaben markiert sind:

        If bolBlock = True Then txtName.Text = UCase(txtName.Text)


        ' When left alignment is already checked, setting it again raises no CheckedChanged, so
        ' render explicitly. Otherwise the change below triggers the render.
        If radLinks.Checked Then
            gAlign = "LI"
            createOBPreview()
        End If
        If radRechts.Checked Then gAlign = "RE"
        If radCenter.Checked Then gAlign = "ZE"

        radLinks.Checked = True

        If bolBlock = True Then
            ' Removes !, ?, quotes and colons from the suggested name. With bolBlock set,
            ' SwitchPreview clears it and brings PicBox to the front.
            SaveFileDialog.FileName = Replace(Replace(Replace(Replace(txtName.Text & "-Blockbuchstaben", "!", ""), "?", ""), Chr(34), ""), ":", "") & ".jpg"
            SwitchPreview()
        Else
            SaveFileDialog.FileName = Replace(Replace(Replace(Replace(txtName.Text, "!", ""), "?", ""), Chr(34), ""), ":", "") & ".jpg"
        End If

        SaveFileDialog.DefaultExt = "jpg"
        SaveFileDialog.Filter = "Bilddatei (*.jpg)|*.jpg"

        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ImgExport = PicBox.Image
            ' The source is stretched to 3307×1260, and the bitmap keeps only its top-left x by
            ' picHeight part, taken from the last render.
            bmpImgExport = New Bitmap(x, picHeight)
            Using grExport As Graphics = Graphics.FromImage(bmpImgExport)
                grExport.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                grExport.DrawImage(ImgExport, New Rectangle(0, 0, 3307, 1260))
            End Using

            bmpImgExport.Save(SaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If

        'Originaltext von Paint wiedereinsetzen
        lblSG.Text = orgFontSize

        ' Only the LI case renders explicitly. The other cases change the checked state and render
        ' through their handlers.
        Select Case gAlign
            Case "LI"
                radLinks.Checked = True
                createOBPreview()
            Case "RE"
                radRechts.Checked = True
            Case "ZE"
                radCenter.Checked = True
        End Select


        ' Restoring the text re-renders when it differs from the uppercased export text.
        txtName.Text = orgText
    End Sub

    Private Sub txtORand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtORand.TextChanged

    End Sub

    ''' <summary>
    ''' The gap field only matters when the back side is printed.
    ''' </summary>
    Private Sub chkBST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBST.CheckedChanged
        txtAbstBlock.Enabled = chkBST.Checked
        einstellungenSichern()
    End Sub

    ''' <summary>
    ''' Does nothing while auto preview is off. The block render runs first and the normal render
    ''' last, so PicBox, x and picHeight always end up describing the front.
    ''' </summary>
    Sub createOBPreview()

        If chkAutoPreview.Checked = False Then Exit Sub

        Dim obbmp As System.Drawing.Image

        If bolBlock = True Then
            CreatePreview(True)

            obbmp = PicBox.Image

            Dim imgSpiegel As Bitmap
            Dim imgTemp As Bitmap

            ' 790×301 has the same aspect ratio as 3307×1260, about 2.62. Only the top-left part
            ' of the stretched preview falls inside it.
            imgTemp = New Bitmap(790, 301)

            'Skalierung der OBPreview auf korrektes Verhältnis für die spätere Ausgabe
            Using Graphic = Graphics.FromImage(imgTemp)

                Graphic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                Graphic.DrawImage(obbmp, New Rectangle(0, 0, 3307, 1260))
            End Using

            picBlockSpiegel.Image = imgTemp

            imgSpiegel = New Bitmap(picBlockSpiegel.Width, picBlockSpiegel.Height)                     'Spiegelbild feststellen

            obbmp = imgTemp

            Using Graphic As Drawing.Graphics = Graphics.FromImage(imgSpiegel)
                ' After the translation and the 180 degree rotation, source pixel (u, v) lands at
                ' (780 − u, 291 − v). Pixels with u above 780 or v above 291 fall outside and are
                ' clipped.
                Graphic.TranslateTransform(780, 291)
                Graphic.RotateTransform(180)


                Graphic.DrawImage(obbmp, New Point(0, 0))

            End Using

            'Blockinbild aktualisieren
            picBlockSpiegel.Image = imgSpiegel

        End If


        CreatePreview(False)

    End Sub

    Private Sub picBlockSpiegel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBlockSpiegel.Click

    End Sub

    Private Sub PicBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBox.Click

    End Sub

    Private Sub cmdRückseite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRückseite.Click
        chkAutoPreview.Checked = True
        SwitchPreview()
    End Sub


    ''' <summary>
    ''' Turning the back side on renders it before showing it. Turning it off only brings PicBox to
    ''' the front.
    ''' </summary>
    Sub SwitchPreview()


        If bolBlock = True Then
            bolBlock = False
            PicBox.BringToFront()
            cmdRückseite.Text = "Rückseite anzeigen"
        Else
            bolBlock = True
            createOBPreview()

            picBlockSpiegel.BringToFront()
            cmdRückseite.Text = "Normalansicht"
        End If

    End Sub

    ''' <summary>
    ''' Each assignment can fire its handler, which renders and saves along the way.
    ''' </summary>
    Private Sub cmdStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStandard.Click
        trBar.Value = 6
        lblSG.Text = 6

        radCenter.Checked = True

        txtORand.Text = 50
        txtAbstBlock.Text = 100
        chkBST.Checked = True

        einstellungenSichern()
    End Sub

    Private Sub txtAbstBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAbstBlock.LostFocus
        einstellungenSichern()
    End Sub

    Private Sub txtAbstBlock_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAbstBlock.TextChanged
    End Sub

    ''' <summary>
    ''' The three separate checks write exactly one AL code, because only one radio button can be
    ''' checked.
    ''' </summary>
    Sub einstellungenSichern()
        If bolLoad = True Then Exit Sub

        SaveSetting("NKD", "CONFIG", "BS", CStr(chkBST.Checked))
        SaveSetting("NKD", "CONFIG", "AB", txtAbstBlock.Text)
        SaveSetting("NKD", "CONFIG", "SG", trBar.Value)
        SaveSetting("NKD", "CONFIG", "OR", txtORand.Text)

        If radCenter.Checked Then SaveSetting("NKD", "CONFIG", "AL", "CE")
        If radLinks.Checked Then SaveSetting("NKD", "CONFIG", "AL", "LI")
        If radRechts.Checked Then SaveSetting("NKD", "CONFIG", "AL", "RE")

    End Sub

    Private Sub piclogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles piclogo.Click
        ' Hands the address to the shell, which opens it with the default handler.
        System.Diagnostics.Process.Start("http://www.jaltaria.at")
    End Sub

    ''' <summary>
    ''' Turning auto preview on renders at once. Turning it off keeps the last images.
    ''' </summary>
    Private Sub chkAutoPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoPreview.CheckedChanged
        createOBPreview()
    End Sub
End Class
