<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tpXP = New System.Windows.Forms.TabPage
        Me.ucXP = New OEM_Info_Editor.ucXP
        Me.tpVista = New System.Windows.Forms.TabPage
        Me.ucVista = New OEM_Info_Editor.ucVista
        Me.tcMain.SuspendLayout()
        Me.tpXP.SuspendLayout()
        Me.tpVista.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpXP)
        Me.tcMain.Controls.Add(Me.tpVista)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(749, 316)
        Me.tcMain.TabIndex = 0
        '
        'tpXP
        '
        Me.tpXP.Controls.Add(Me.ucXP)
        Me.tpXP.Location = New System.Drawing.Point(4, 25)
        Me.tpXP.Name = "tpXP"
        Me.tpXP.Size = New System.Drawing.Size(741, 287)
        Me.tpXP.TabIndex = 0
        Me.tpXP.Text = "Windows XP"
        Me.tpXP.UseVisualStyleBackColor = True
        '
        'ucXP
        '
        Me.ucXP.Location = New System.Drawing.Point(0, 0)
        Me.ucXP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ucXP.Name = "ucXP"
        Me.ucXP.Size = New System.Drawing.Size(733, 279)
        Me.ucXP.TabIndex = 0
        '
        'tpVista
        '
        Me.tpVista.Controls.Add(Me.ucVista)
        Me.tpVista.Location = New System.Drawing.Point(4, 25)
        Me.tpVista.Name = "tpVista"
        Me.tpVista.Size = New System.Drawing.Size(741, 287)
        Me.tpVista.TabIndex = 1
        Me.tpVista.Text = "Windows Vista and later"
        Me.tpVista.UseVisualStyleBackColor = True
        '
        'ucVista
        '
        Me.ucVista.Location = New System.Drawing.Point(0, 0)
        Me.ucVista.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ucVista.Name = "ucVista"
        Me.ucVista.Size = New System.Drawing.Size(718, 282)
        Me.ucVista.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 316)
        Me.Controls.Add(Me.tcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OEM Info Editor"
        Me.tcMain.ResumeLayout(False)
        Me.tpXP.ResumeLayout(False)
        Me.tpVista.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpXP As System.Windows.Forms.TabPage
    Friend WithEvents ucXP As OEM_Info_Editor.ucXP
    Friend WithEvents tpVista As System.Windows.Forms.TabPage
    Friend WithEvents ucVista As OEM_Info_Editor.ucVista

End Class
