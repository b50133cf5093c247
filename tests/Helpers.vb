Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Module Helpers
    ''' <summary>
    ''' Opens the form as the program does (Load runs on Show), with the test glyphs in PNG/, and
    ''' puts the focus into the name box as a user clicking into it.
    ''' </summary>
    Function OpenForm() As NamensKartenDruck
        ' Glyphs 150 px high, 30 px at the default size 6: A red, B green, b (bk.png) blue, 50 px
        ' wide (10 at size 6); the space and "!" (RZ.png) 100 px wide and transparent.
        Glyph("A.png", Color.Red, 50)
        Glyph("B.png", Color.Lime, 50)
        Glyph("bk.png", Color.Blue, 50)
        Glyph("SP.png", Color.Transparent, 100)
        Glyph("RZ.png", Color.Transparent, 100)
        Dim form As New NamensKartenDruck()
        form.Show()
        Application.DoEvents()
        form.txtName.Focus()
        Return form
    End Function

    Private Sub Glyph(name As String, colour As Color, width As Integer)
        Using bmp As New Bitmap(width, 150)
            Using g = Graphics.FromImage(bmp)
                g.Clear(colour)
            End Using
            bmp.Save(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PNG", name), Imaging.ImageFormat.Png)
        End Using
    End Sub

    Sub ResetSettings()
        SaveSetting("NKD", "CONFIG", "SG", "6")
        DeleteSetting("NKD")
    End Sub

    Function IsColour(img As Image, x As Integer, y As Integer, colour As Color) As Boolean
        Dim p = CType(img, Bitmap).GetPixel(x, y)
        Return p.A > 200 AndAlso Math.Abs(CInt(p.R) - colour.R) < 60 AndAlso
            Math.Abs(CInt(p.G) - colour.G) < 60 AndAlso Math.Abs(CInt(p.B) - colour.B) < 60
    End Function

    ''' <summary>
    ''' Runs click while a timer hands each dialog that opens to answer. Returns each dialog's
    ''' caption and, for a message box, its text.
    ''' </summary>
    Function Answering(click As Action, answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New List(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each dialog As Form In Application.OpenForms
                        If dialog.Visible AndAlso Not TypeOf dialog Is NamensKartenDruck AndAlso Not answered.Contains(dialog) Then
                            answered.Add(dialog)
                            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            seen.Add(dialog.Text & ": " & If(text Is Nothing, "", text.GetValue(dialog)))
                            answer(dialog)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            click()
        End Using
        Return seen
    End Function

    Function AnsweringOK(click As Action) As List(Of String)
        Return Answering(click, Sub(dialog) dialog.DialogResult = DialogResult.OK)
    End Function
End Module
