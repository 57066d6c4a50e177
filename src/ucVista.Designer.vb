<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVista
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucVista))
        Me.btnSave = New System.Windows.Forms.Button
        Me.lbllVista = New System.Windows.Forms.LinkLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.btnClean = New System.Windows.Forms.Button
        Me.pbBar = New System.Windows.Forms.PictureBox
        Me.btnLogoRemove = New System.Windows.Forms.Button
        Me.btnLogo = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.pbLogo = New System.Windows.Forms.PictureBox
        Me.tbLOGO = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbSURL = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbSHours = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbSPhone = New System.Windows.Forms.TextBox
        Me.tbManufacturer = New System.Windows.Forms.TextBox
        Me.tbModel = New System.Windows.Forms.TextBox
        Me.ofdLogo = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(446, 225)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 28)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Apply"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lbllVista
        '
        Me.lbllVista.AutoSize = True
        Me.lbllVista.Location = New System.Drawing.Point(22, 231)
        Me.lbllVista.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbllVista.Name = "lbllVista"
        Me.lbllVista.Size = New System.Drawing.Size(209, 17)
        Me.lbllVista.TabIndex = 8
        Me.lbllVista.TabStop = True
        Me.lbllVista.Text = "Download Easy Win10 Manager"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblSize)
        Me.GroupBox2.Controls.Add(Me.btnClean)
        Me.GroupBox2.Controls.Add(Me.lbllVista)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.pbBar)
        Me.GroupBox2.Controls.Add(Me.btnLogoRemove)
        Me.GroupBox2.Controls.Add(Me.btnLogo)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.pbLogo)
        Me.GroupBox2.Controls.Add(Me.tbLOGO)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tbSURL)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.tbSHours)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.tbSPhone)
        Me.GroupBox2.Controls.Add(Me.tbManufacturer)
        Me.GroupBox2.Controls.Add(Me.tbModel)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(694, 267)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(562, 89)
        Me.lblSize.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(69, 17)
        Me.lblSize.TabIndex = 48
        Me.lblSize.Text = "120 * 120"
        '
        'btnClean
        '
        Me.btnClean.Location = New System.Drawing.Point(566, 225)
        Me.btnClean.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClean.Name = "btnClean"
        Me.btnClean.Size = New System.Drawing.Size(112, 28)
        Me.btnClean.TabIndex = 10
        Me.btnClean.Text = "&Clean"
        Me.btnClean.UseVisualStyleBackColor = True
        '
        'pbBar
        '
        Me.pbBar.Image = CType(resources.GetObject("pbBar.Image"), System.Drawing.Image)
        Me.pbBar.Location = New System.Drawing.Point(18, 217)
        Me.pbBar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbBar.Name = "pbBar"
        Me.pbBar.Size = New System.Drawing.Size(666, 1)
        Me.pbBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbBar.TabIndex = 47
        Me.pbBar.TabStop = False
        '
        'btnLogoRemove
        '
        Me.btnLogoRemove.Location = New System.Drawing.Point(600, 182)
        Me.btnLogoRemove.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLogoRemove.Name = "btnLogoRemove"
        Me.btnLogoRemove.Size = New System.Drawing.Size(78, 28)
        Me.btnLogoRemove.TabIndex = 7
        Me.btnLogoRemove.Text = "&Remove"
        Me.btnLogoRemove.UseVisualStyleBackColor = True
        '
        'btnLogo
        '
        Me.btnLogo.Location = New System.Drawing.Point(514, 182)
        Me.btnLogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.Size = New System.Drawing.Size(78, 28)
        Me.btnLogo.TabIndex = 6
        Me.btnLogo.Text = "&Load"
        Me.btnLogo.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(22, 188)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 17)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Logo Path:"
        '
        'pbLogo
        '
        Me.pbLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbLogo.Location = New System.Drawing.Point(518, 23)
        Me.pbLogo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(158, 147)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbLogo.TabIndex = 14
        Me.pbLogo.TabStop = False
        '
        'tbLOGO
        '
        Me.tbLOGO.BackColor = System.Drawing.SystemColors.Window
        Me.tbLOGO.ForeColor = System.Drawing.Color.Black
        Me.tbLOGO.Location = New System.Drawing.Point(134, 185)
        Me.tbLOGO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbLOGO.Name = "tbLOGO"
        Me.tbLOGO.ReadOnly = True
        Me.tbLOGO.Size = New System.Drawing.Size(362, 22)
        Me.tbLOGO.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(22, 156)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 17)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Support URL:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(22, 124)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 17)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Support Phone:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(22, 28)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Model:"
        '
        'tbSURL
        '
        Me.tbSURL.ForeColor = System.Drawing.Color.Black
        Me.tbSURL.Location = New System.Drawing.Point(134, 153)
        Me.tbSURL.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbSURL.Name = "tbSURL"
        Me.tbSURL.Size = New System.Drawing.Size(362, 22)
        Me.tbSURL.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(22, 60)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Manufacturer:"
        '
        'tbSHours
        '
        Me.tbSHours.ForeColor = System.Drawing.Color.Black
        Me.tbSHours.Location = New System.Drawing.Point(134, 89)
        Me.tbSHours.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbSHours.Name = "tbSHours"
        Me.tbSHours.Size = New System.Drawing.Size(362, 22)
        Me.tbSHours.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(22, 92)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 17)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Support Hours:"
        '
        'tbSPhone
        '
        Me.tbSPhone.ForeColor = System.Drawing.Color.Black
        Me.tbSPhone.Location = New System.Drawing.Point(134, 121)
        Me.tbSPhone.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbSPhone.Name = "tbSPhone"
        Me.tbSPhone.Size = New System.Drawing.Size(362, 22)
        Me.tbSPhone.TabIndex = 3
        '
        'tbManufacturer
        '
        Me.tbManufacturer.ForeColor = System.Drawing.Color.Black
        Me.tbManufacturer.Location = New System.Drawing.Point(134, 57)
        Me.tbManufacturer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbManufacturer.Name = "tbManufacturer"
        Me.tbManufacturer.Size = New System.Drawing.Size(362, 22)
        Me.tbManufacturer.TabIndex = 1
        '
        'tbModel
        '
        Me.tbModel.ForeColor = System.Drawing.Color.Black
        Me.tbModel.Location = New System.Drawing.Point(134, 25)
        Me.tbModel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbModel.Name = "tbModel"
        Me.tbModel.Size = New System.Drawing.Size(362, 22)
        Me.tbModel.TabIndex = 0
        '
        'ofdLogo
        '
        Me.ofdLogo.Filter = "Images (*.bmp;*.gif;*.jpg;*.png)|*.bmp;*.gif;*.jpg;*.png"
        '
        'ucVista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.GroupBox2)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "ucVista"
        Me.Size = New System.Drawing.Size(718, 282)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lbllVista As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pbBar As System.Windows.Forms.PictureBox
    Friend WithEvents btnLogoRemove As System.Windows.Forms.Button
    Friend WithEvents btnLogo As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents tbLOGO As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbSURL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbSHours As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbSPhone As System.Windows.Forms.TextBox
    Friend WithEvents tbManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents tbModel As System.Windows.Forms.TextBox
    Friend WithEvents ofdLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnClean As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label

End Class
