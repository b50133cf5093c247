<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NamensKartenDruck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NamensKartenDruck))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicBox = New System.Windows.Forms.PictureBox()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.trBar = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.radLinks = New System.Windows.Forms.RadioButton()
        Me.radRechts = New System.Windows.Forms.RadioButton()
        Me.radCenter = New System.Windows.Forms.RadioButton()
        Me.picBemassung = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAbstBlock = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkBST = New System.Windows.Forms.CheckBox()
        Me.txtORand = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkAutoPreview = New System.Windows.Forms.CheckBox()
        Me.cmdStandard = New System.Windows.Forms.Button()
        Me.cmdRückseite = New System.Windows.Forms.Button()
        Me.lblSG = New System.Windows.Forms.Label()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.piclogo = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picBlockSpiegel = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        CType(Me.PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBemassung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlockSpiegel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(6, 44)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(364, 20)
        Me.txtName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Hier Name eingeben:"
        '
        'PicBox
        '
        Me.PicBox.BackColor = System.Drawing.Color.White
        Me.PicBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBox.Image = CType(resources.GetObject("PicBox.Image"), System.Drawing.Image)
        Me.PicBox.Location = New System.Drawing.Point(18, 109)
        Me.PicBox.Name = "PicBox"
        Me.PicBox.Size = New System.Drawing.Size(790, 301)
        Me.PicBox.TabIndex = 2
        Me.PicBox.TabStop = False
        '
        'cmdDruck
        '
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.Location = New System.Drawing.Point(12, 107)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.Size = New System.Drawing.Size(141, 23)
        Me.cmdDruck.TabIndex = 10
        Me.cmdDruck.Text = "Druck"
        Me.cmdDruck.UseVisualStyleBackColor = True
        '
        'trBar
        '
        Me.trBar.Location = New System.Drawing.Point(575, 31)
        Me.trBar.Maximum = 30
        Me.trBar.Minimum = 1
        Me.trBar.Name = "trBar"
        Me.trBar.Size = New System.Drawing.Size(212, 45)
        Me.trBar.TabIndex = 1
        Me.trBar.Value = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(581, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Schriftgröße:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(581, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "klein"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(750, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "groß"
        '
        'cmdExport
        '
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(9, 19)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(140, 23)
        Me.cmdExport.TabIndex = 11
        Me.cmdExport.Text = "Exportieren (JPG)"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'radLinks
        '
        Me.radLinks.AutoSize = True
        Me.radLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radLinks.Location = New System.Drawing.Point(12, 17)
        Me.radLinks.Name = "radLinks"
        Me.radLinks.Size = New System.Drawing.Size(82, 17)
        Me.radLinks.TabIndex = 4
        Me.radLinks.Text = "Linksbündig"
        Me.radLinks.UseVisualStyleBackColor = True
        '
        'radRechts
        '
        Me.radRechts.AutoSize = True
        Me.radRechts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radRechts.Location = New System.Drawing.Point(12, 40)
        Me.radRechts.Name = "radRechts"
        Me.radRechts.Size = New System.Drawing.Size(91, 17)
        Me.radRechts.TabIndex = 5
        Me.radRechts.Text = "Rechtsbündig"
        Me.radRechts.UseVisualStyleBackColor = True
        '
        'radCenter
        '
        Me.radCenter.AutoSize = True
        Me.radCenter.Checked = True
        Me.radCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radCenter.Location = New System.Drawing.Point(12, 63)
        Me.radCenter.Name = "radCenter"
        Me.radCenter.Size = New System.Drawing.Size(64, 17)
        Me.radCenter.TabIndex = 6
        Me.radCenter.TabStop = True
        Me.radCenter.Text = "Zentriert"
        Me.radCenter.UseVisualStyleBackColor = True
        '
        'picBemassung
        '
        Me.picBemassung.BackgroundImage = CType(resources.GetObject("picBemassung.BackgroundImage"), System.Drawing.Image)
        Me.picBemassung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picBemassung.Location = New System.Drawing.Point(18, 396)
        Me.picBemassung.Name = "picBemassung"
        Me.picBemassung.Size = New System.Drawing.Size(790, 56)
        Me.picBemassung.TabIndex = 12
        Me.picBemassung.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtAbstBlock)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.chkBST)
        Me.GroupBox1.Controls.Add(Me.txtORand)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdDruck)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(814, 207)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 136)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Drucken"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 10
        '
        'txtAbstBlock
        '
        Me.txtAbstBlock.Enabled = False
        Me.txtAbstBlock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbstBlock.Location = New System.Drawing.Point(113, 78)
        Me.txtAbstBlock.Name = "txtAbstBlock"
        Me.txtAbstBlock.Size = New System.Drawing.Size(33, 20)
        Me.txtAbstBlock.TabIndex = 9
        Me.txtAbstBlock.Text = "100"
        Me.txtAbstBlock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Abstand Blockb.:"
        '
        'chkBST
        '
        Me.chkBST.AutoSize = True
        Me.chkBST.Checked = True
        Me.chkBST.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBST.Location = New System.Drawing.Point(12, 58)
        Me.chkBST.Name = "chkBST"
        Me.chkBST.Size = New System.Drawing.Size(141, 17)
        Me.chkBST.TabIndex = 8
        Me.chkBST.Text = "RS m. Blockbuchstaben"
        Me.chkBST.UseVisualStyleBackColor = True
        '
        'txtORand
        '
        Me.txtORand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtORand.Location = New System.Drawing.Point(113, 21)
        Me.txtORand.Name = "txtORand"
        Me.txtORand.Size = New System.Drawing.Size(33, 20)
        Me.txtORand.TabIndex = 7
        Me.txtORand.Text = "50"
        Me.txtORand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "(nur für Druck)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Oberer Druckrand:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdExport)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(814, 344)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 55)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Export"
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(6, 17)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(140, 23)
        Me.cmdEnd.TabIndex = 12
        Me.cmdEnd.Text = "Beenden"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.radRechts)
        Me.GroupBox3.Controls.Add(Me.radLinks)
        Me.GroupBox3.Controls.Add(Me.radCenter)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(814, 122)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 84)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ausrichtung"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAutoPreview)
        Me.GroupBox4.Controls.Add(Me.cmdStandard)
        Me.GroupBox4.Controls.Add(Me.cmdRückseite)
        Me.GroupBox4.Controls.Add(Me.lblSG)
        Me.GroupBox4.Controls.Add(Me.txtName)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.trBar)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(790, 84)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Text der Namenskarte und Schriftgröße"
        '
        'chkAutoPreview
        '
        Me.chkAutoPreview.AutoSize = True
        Me.chkAutoPreview.Checked = True
        Me.chkAutoPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoPreview.Location = New System.Drawing.Point(246, 22)
        Me.chkAutoPreview.Name = "chkAutoPreview"
        Me.chkAutoPreview.Size = New System.Drawing.Size(124, 17)
        Me.chkAutoPreview.TabIndex = 9
        Me.chkAutoPreview.Text = "Vorschau generieren"
        Me.chkAutoPreview.UseVisualStyleBackColor = True
        '
        'cmdStandard
        '
        Me.cmdStandard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStandard.Location = New System.Drawing.Point(406, 47)
        Me.cmdStandard.Name = "cmdStandard"
        Me.cmdStandard.Size = New System.Drawing.Size(139, 24)
        Me.cmdStandard.TabIndex = 2
        Me.cmdStandard.Text = "Standardeinstellungen"
        Me.cmdStandard.UseVisualStyleBackColor = True
        '
        'cmdRückseite
        '
        Me.cmdRückseite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRückseite.Location = New System.Drawing.Point(406, 21)
        Me.cmdRückseite.Name = "cmdRückseite"
        Me.cmdRückseite.Size = New System.Drawing.Size(139, 24)
        Me.cmdRückseite.TabIndex = 1
        Me.cmdRückseite.Text = "Rückseite anzeigen"
        Me.cmdRückseite.UseVisualStyleBackColor = True
        '
        'lblSG
        '
        Me.lblSG.AutoSize = True
        Me.lblSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSG.Location = New System.Drawing.Point(672, 63)
        Me.lblSG.Name = "lblSG"
        Me.lblSG.Size = New System.Drawing.Size(13, 13)
        Me.lblSG.TabIndex = 8
        Me.lblSG.Text = "6"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "jpg"
        Me.SaveFileDialog.Title = "Namesnkarte speichern"
        '
        'piclogo
        '
        Me.piclogo.BackgroundImage = CType(resources.GetObject("piclogo.BackgroundImage"), System.Drawing.Image)
        Me.piclogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.piclogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.piclogo.Location = New System.Drawing.Point(810, 22)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(165, 74)
        Me.piclogo.TabIndex = 17
        Me.piclogo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(842, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 16)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "www.jaltaria.at"
        '
        'picBlockSpiegel
        '
        Me.picBlockSpiegel.BackColor = System.Drawing.Color.White
        Me.picBlockSpiegel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBlockSpiegel.Image = CType(resources.GetObject("picBlockSpiegel.Image"), System.Drawing.Image)
        Me.picBlockSpiegel.Location = New System.Drawing.Point(18, 109)
        Me.picBlockSpiegel.Name = "picBlockSpiegel"
        Me.picBlockSpiegel.Size = New System.Drawing.Size(790, 301)
        Me.picBlockSpiegel.TabIndex = 19
        Me.picBlockSpiegel.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdEnd)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(816, 401)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(156, 52)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Beenden"
        '
        'NamensKartenDruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 471)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PicBox)
        Me.Controls.Add(Me.picBemassung)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.picBlockSpiegel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "NamensKartenDruck"
        Me.Text = "Namenskarten Druck"
        CType(Me.PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBemassung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlockSpiegel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDruck As System.Windows.Forms.Button
    Friend WithEvents trBar As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents radLinks As System.Windows.Forms.RadioButton
    Friend WithEvents radRechts As System.Windows.Forms.RadioButton
    Friend WithEvents radCenter As System.Windows.Forms.RadioButton
    Friend WithEvents picBemassung As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtORand As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblSG As System.Windows.Forms.Label
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkBST As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAbstBlock As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdRückseite As System.Windows.Forms.Button
    Friend WithEvents picBlockSpiegel As System.Windows.Forms.PictureBox
    Friend WithEvents cmdStandard As System.Windows.Forms.Button
    Friend WithEvents chkAutoPreview As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class
