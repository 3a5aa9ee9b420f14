Namespace Pinkie
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegInfo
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
        Me.lblInfo = New System.Windows.Forms.Label
        Me.txtRegNumber = New System.Windows.Forms.TextBox
        Me.lblRegNumber = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtFirstname = New System.Windows.Forms.TextBox
        Me.txtLastname = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblLastname = New System.Windows.Forms.Label
        Me.lblFirstname = New System.Windows.Forms.Label
        Me.txtVolumeKey = New System.Windows.Forms.TextBox
        Me.lblVolumeKey = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(13, 13)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(144, 13)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "This software is registered to:"
        '
        'txtRegNumber
        '
        Me.txtRegNumber.Enabled = False
        Me.txtRegNumber.Location = New System.Drawing.Point(154, 163)
        Me.txtRegNumber.MaxLength = 30
        Me.txtRegNumber.Name = "txtRegNumber"
        Me.txtRegNumber.Size = New System.Drawing.Size(185, 20)
        Me.txtRegNumber.TabIndex = 20
        Me.txtRegNumber.Tag = "5"
        '
        'lblRegNumber
        '
        Me.lblRegNumber.AutoSize = True
        Me.lblRegNumber.Location = New System.Drawing.Point(49, 166)
        Me.lblRegNumber.Name = "lblRegNumber"
        Me.lblRegNumber.Size = New System.Drawing.Size(76, 13)
        Me.lblRegNumber.TabIndex = 24
        Me.lblRegNumber.Tag = "5"
        Me.lblRegNumber.Text = "Registration #:"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(290, 248)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Tag = "7"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(26, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 10)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'txtFirstname
        '
        Me.txtFirstname.Enabled = False
        Me.txtFirstname.Location = New System.Drawing.Point(154, 43)
        Me.txtFirstname.MaxLength = 20
        Me.txtFirstname.Name = "txtFirstname"
        Me.txtFirstname.Size = New System.Drawing.Size(185, 20)
        Me.txtFirstname.TabIndex = 13
        '
        'txtLastname
        '
        Me.txtLastname.Enabled = False
        Me.txtLastname.Location = New System.Drawing.Point(154, 73)
        Me.txtLastname.MaxLength = 20
        Me.txtLastname.Name = "txtLastname"
        Me.txtLastname.Size = New System.Drawing.Size(185, 20)
        Me.txtLastname.TabIndex = 15
        '
        'txtCompany
        '
        Me.txtCompany.Enabled = False
        Me.txtCompany.Location = New System.Drawing.Point(154, 133)
        Me.txtCompany.MaxLength = 80
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(185, 20)
        Me.txtCompany.TabIndex = 19
        Me.txtCompany.Tag = "4"
        '
        'txtEmail
        '
        Me.txtEmail.Enabled = False
        Me.txtEmail.Location = New System.Drawing.Point(154, 103)
        Me.txtEmail.MaxLength = 60
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(185, 20)
        Me.txtEmail.TabIndex = 16
        Me.txtEmail.Tag = "3"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(49, 106)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(75, 13)
        Me.lblEmail.TabIndex = 18
        Me.lblEmail.Text = "Email address:"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(49, 136)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(85, 13)
        Me.lblCompany.TabIndex = 17
        Me.lblCompany.Tag = "4"
        Me.lblCompany.Text = "Company Name:"
        '
        'lblLastname
        '
        Me.lblLastname.AutoSize = True
        Me.lblLastname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastname.Location = New System.Drawing.Point(49, 76)
        Me.lblLastname.Name = "lblLastname"
        Me.lblLastname.Size = New System.Drawing.Size(56, 13)
        Me.lblLastname.TabIndex = 14
        Me.lblLastname.Text = "Lastname:"
        '
        'lblFirstname
        '
        Me.lblFirstname.AutoSize = True
        Me.lblFirstname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstname.Location = New System.Drawing.Point(49, 46)
        Me.lblFirstname.Name = "lblFirstname"
        Me.lblFirstname.Size = New System.Drawing.Size(55, 13)
        Me.lblFirstname.TabIndex = 12
        Me.lblFirstname.Text = "Firstname:"
        '
        'txtVolumeKey
        '
        Me.txtVolumeKey.Enabled = False
        Me.txtVolumeKey.Location = New System.Drawing.Point(154, 193)
        Me.txtVolumeKey.MaxLength = 30
        Me.txtVolumeKey.Name = "txtVolumeKey"
        Me.txtVolumeKey.Size = New System.Drawing.Size(185, 20)
        Me.txtVolumeKey.TabIndex = 26
        Me.txtVolumeKey.Tag = "5"
        '
        'lblVolumeKey
        '
        Me.lblVolumeKey.AutoSize = True
        Me.lblVolumeKey.Location = New System.Drawing.Point(49, 196)
        Me.lblVolumeKey.Name = "lblVolumeKey"
        Me.lblVolumeKey.Size = New System.Drawing.Size(66, 13)
        Me.lblVolumeKey.TabIndex = 27
        Me.lblVolumeKey.Tag = "5"
        Me.lblVolumeKey.Text = "Volume Key:"
        '
        'frmRegInfo
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(395, 284)
        Me.Controls.Add(Me.txtVolumeKey)
        Me.Controls.Add(Me.lblVolumeKey)
        Me.Controls.Add(Me.txtRegNumber)
        Me.Controls.Add(Me.lblRegNumber)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFirstname)
        Me.Controls.Add(Me.txtLastname)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblLastname)
        Me.Controls.Add(Me.lblFirstname)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegInfo"
        Me.ShowInTaskbar = False
        Me.Text = "Registration Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtRegNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblRegNumber As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFirstname As System.Windows.Forms.TextBox
    Friend WithEvents txtLastname As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblLastname As System.Windows.Forms.Label
    Friend WithEvents lblFirstname As System.Windows.Forms.Label
    Friend WithEvents txtVolumeKey As System.Windows.Forms.TextBox
    Friend WithEvents lblVolumeKey As System.Windows.Forms.Label
End Class
End Namespace
