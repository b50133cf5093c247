Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub OpensWithStoredSettings()
        ' The settings are written before the form opens, because Load reads them only once, when
        ' the form is shown.
        SaveSetting("NKD", "CONFIG", "SG", "12")
        SaveSetting("NKD", "CONFIG", "AL", "LI")
        SaveSetting("NKD", "CONFIG", "OR", "30")
        SaveSetting("NKD", "CONFIG", "AB", "80")
        SaveSetting("NKD", "CONFIG", "BS", "False")
        Using form = OpenForm()
            ' Each stored value must come back in its control: size 12, left alignment, both
            ' distances and the unchecked back side box.
            Assert.Equal(12, form.trBar.Value)
            Assert.Equal("12", form.lblSG.Text)
            Assert.True(form.radLinks.Checked)
            Assert.Equal("30", form.txtORand.Text)
            Assert.Equal("80", form.txtAbstBlock.Text)
            Assert.False(form.chkBST.Checked)
        End Using
    End Sub
End Class
