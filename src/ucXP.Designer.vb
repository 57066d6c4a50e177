<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucXP
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.gbLOGO = New System.Windows.Forms.GroupBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.btnRLogo = New System.Windows.Forms.Button
        Me.btnLogo = New System.Windows.Forms.Button
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ofdLogo = New System.Windows.Forms.OpenFileDialog
        Me.btnClean = New System.Windows.Forms.Button
        Me.tbSupport = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbllXP = New System.Windows.Forms.LinkLabel
        Me.gbInfo = New System.Windows.Forms.GroupBox
        Me.btnSaveOEM = New System.Windows.Forms.Button
        Me.tbModel = New System.Windows.Forms.TextBox
        Me.tbManufacturer = New System.Windows.Forms.TextBox
        Me.gbLOGO.SuspendLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.gbInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbLOGO
        '
        Me.gbLOGO.Controls.Add(Me.lblSize)
        Me.gbLOGO.Controls.Add(Me.btnRLogo)
        Me.gbLOGO.Controls.Add(Me.btnLogo)
        Me.gbLOGO.Controls.Add(Me.pbLogo)
        Me.gbLOGO.Location = New System.Drawing.Point(444, 52)
        Me.gbLOGO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLOGO.Name = "gbLOGO"
        Me.gbLOGO.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLOGO.Size = New System.Drawing.Size(257, 206)
        Me.gbLOGO.TabIndex = 2
        Me.gbLOGO.TabStop = False
        Me.gbLOGO.Text = "OEM Logo"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(91, 89)
        Me.lblSize.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(69, 17)
        Me.lblSize.TabIndex = 15
        Me.lblSize.Text = "172 * 114"
        '
        'btnRLogo
        '
        Me.btnRLogo.Location = New System.Drawing.Point(129, 171)
        Me.btnRLogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRLogo.Name = "btnRLogo"
        Me.btnRLogo.Size = New System.Drawing.Size(113, 27)
        Me.btnRLogo.TabIndex = 1
        Me.btnRLogo.Text = "&Remove"
        Me.btnRLogo.UseVisualStyleBackColor = True
        '
        'btnLogo
        '
        Me.btnLogo.Location = New System.Drawing.Point(13, 171)
        Me.btnLogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(113, 27)
        Me.btnLogo.TabIndex = 0
        Me.btnLogo.Text = "&Load"
        Me.btnLogo.UseVisualStyleBackColor = True
        '
        'pbLogo
        '
        Me.pbLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLogo.Location = New System.Drawing.Point(13, 21)
        Me.pbLogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(228, 139)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbLogo.TabIndex = 14
        Me.pbLogo.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 90)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Support Information:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 28)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Manufacturer:"
        '
        'ofdLogo
        '
        Me.ofdLogo.Filter = "Images (*.bmp;*.gif;*.jpg;*.png)|*.bmp;*.gif;*.jpg;*.png"
        '
        'btnClean
        '
        Me.btnClean.Location = New System.Drawing.Point(281, 207)
        Me.btnClean.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClean.Name = "btnClean"
        Me.btnClean.Size = New System.Drawing.Size(132, 27)
        Me.btnClean.TabIndex = 4
        Me.btnClean.Text = "&Clean"
        Me.btnClean.UseVisualStyleBackColor = True
        '
        'tbSupport
        '
        Me.tbSupport.Location = New System.Drawing.Point(148, 89)
        Me.tbSupport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbSupport.Multiline = True
        Me.tbSupport.Name = "tbSupport"
        Me.tbSupport.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbSupport.Size = New System.Drawing.Size(264, 110)
        Me.tbSupport.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 60)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 17)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Model:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbllXP)
        Me.GroupBox2.Controls.Add(Me.gbInfo)
        Me.GroupBox2.Controls.Add(Me.gbLOGO)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(711, 265)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'lbllXP
        '
        Me.lbllXP.AutoSize = True
        Me.lbllXP.Location = New System.Drawing.Point(479, 26)
        Me.lbllXP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbllXP.Name = "lbllXP"
        Me.lbllXP.Size = New System.Drawing.Size(187, 17)
        Me.lbllXP.TabIndex = 1
        Me.lbllXP.TabStop = True
        Me.lbllXP.Text = "Download Easy XP Manager"
        '
        'gbInfo
        '
        Me.gbInfo.Controls.Add(Me.btnClean)
        Me.gbInfo.Controls.Add(Me.tbSupport)
        Me.gbInfo.Controls.Add(Me.Label9)
        Me.gbInfo.Controls.Add(Me.btnSaveOEM)
        Me.gbInfo.Controls.Add(Me.tbModel)
        Me.gbInfo.Controls.Add(Me.tbManufacturer)
        Me.gbInfo.Controls.Add(Me.Label8)
        Me.gbInfo.Controls.Add(Me.Label7)
        Me.gbInfo.Location = New System.Drawing.Point(8, 16)
        Me.gbInfo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbInfo.Name = "gbInfo"
        Me.gbInfo.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbInfo.Size = New System.Drawing.Size(428, 241)
        Me.gbInfo.TabIndex = 0
        Me.gbInfo.TabStop = False
        Me.gbInfo.Text = "OEM Information"
        '
        'btnSaveOEM
        '
        Me.btnSaveOEM.Location = New System.Drawing.Point(148, 207)
        Me.btnSaveOEM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveOEM.Name = "btnSaveOEM"
        Me.btnSaveOEM.Size = New System.Drawing.Size(132, 27)
        Me.btnSaveOEM.TabIndex = 3
        Me.btnSaveOEM.Text = "&Save"
        Me.btnSaveOEM.UseVisualStyleBackColor = True
        '
        'tbModel
        '
        Me.tbModel.Location = New System.Drawing.Point(148, 57)
        Me.tbModel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbModel.Name = "tbModel"
        Me.tbModel.Size = New System.Drawing.Size(264, 22)
        Me.tbModel.TabIndex = 1
        '
        'tbManufacturer
        '
        Me.tbManufacturer.Location = New System.Drawing.Point(148, 25)
        Me.tbManufacturer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbManufacturer.Name = "tbManufacturer"
        Me.tbManufacturer.Size = New System.Drawing.Size(264, 22)
        Me.tbManufacturer.TabIndex = 0
        '
        'ucXP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.GroupBox2)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ucXP"
        Me.Size = New System.Drawing.Size(733, 279)
        Me.gbLOGO.ResumeLayout(False)
        Me.gbLOGO.PerformLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbInfo.ResumeLayout(False)
        Me.gbInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbLOGO As System.Windows.Forms.GroupBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents btnRLogo As System.Windows.Forms.Button
    Friend WithEvents btnLogo As System.Windows.Forms.Button
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ofdLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnClean As System.Windows.Forms.Button
    Friend WithEvents tbSupport As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveOEM As System.Windows.Forms.Button
    Friend WithEvents tbModel As System.Windows.Forms.TextBox
    Friend WithEvents tbManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents lbllXP As System.Windows.Forms.LinkLabel

End Class
