Namespace Pinkie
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
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActivate = New System.Windows.Forms.ToolStripMenuItem
        Me.lblIpAddress = New System.Windows.Forms.Label
        Me.txtIpAddress = New System.Windows.Forms.TextBox
        Me.lblSubnetMask = New System.Windows.Forms.Label
        Me.txtSubnetMask = New System.Windows.Forms.TextBox
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.lvwResults = New System.Windows.Forms.ListView
        Me.colDetail = New System.Windows.Forms.ColumnHeader
        Me.colValue = New System.Windows.Forms.ColumnHeader
        Me.lblNews = New System.Windows.Forms.Label
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(420, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegInfo, Me.mnuActivate})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuRegInfo
        '
        Me.mnuRegInfo.Name = "mnuRegInfo"
        Me.mnuRegInfo.Text = "&Registration Information..."
        '
        'mnuActivate
        '
        Me.mnuActivate.Name = "mnuActivate"
        Me.mnuActivate.Text = "&Activate Pinkie..."
        '
        'lblIpAddress
        '
        Me.lblIpAddress.AutoSize = True
        Me.lblIpAddress.Location = New System.Drawing.Point(12, 39)
        Me.lblIpAddress.Name = "lblIpAddress"
        Me.lblIpAddress.Size = New System.Drawing.Size(61, 13)
        Me.lblIpAddress.TabIndex = 1
        Me.lblIpAddress.Text = "IP Address:"
        '
        'txtIpAddress
        '
        Me.txtIpAddress.Location = New System.Drawing.Point(96, 36)
        Me.txtIpAddress.MaxLength = 15
        Me.txtIpAddress.Name = "txtIpAddress"
        Me.txtIpAddress.Size = New System.Drawing.Size(185, 20)
        Me.txtIpAddress.TabIndex = 2
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.AutoSize = True
        Me.lblSubnetMask.Location = New System.Drawing.Point(12, 65)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(73, 13)
        Me.lblSubnetMask.TabIndex = 3
        Me.lblSubnetMask.Text = "Subnet Mask:"
        '
        'txtSubnetMask
        '
        Me.txtSubnetMask.Location = New System.Drawing.Point(96, 62)
        Me.txtSubnetMask.MaxLength = 15
        Me.txtSubnetMask.Name = "txtSubnetMask"
        Me.txtSubnetMask.Size = New System.Drawing.Size(185, 20)
        Me.txtSubnetMask.TabIndex = 4
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(333, 60)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(75, 23)
        Me.btnCalculate.TabIndex = 5
        Me.btnCalculate.Text = "&Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'lvwResults
        '
        Me.lvwResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDetail, Me.colValue})
        Me.lvwResults.FullRowSelect = True
        Me.lvwResults.Location = New System.Drawing.Point(15, 95)
        Me.lvwResults.Name = "lvwResults"
        Me.lvwResults.Size = New System.Drawing.Size(393, 250)
        Me.lvwResults.TabIndex = 6
        Me.lvwResults.View = System.Windows.Forms.View.Details
        '
        'colDetail
        '
        Me.colDetail.Text = "Detail"
        Me.colDetail.Width = 110
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 260
        '
        'lblNews
        '
        Me.lblNews.Location = New System.Drawing.Point(12, 355)
        Me.lblNews.Name = "lblNews"
        Me.lblNews.Size = New System.Drawing.Size(396, 40)
        Me.lblNews.TabIndex = 7
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnCalculate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 404)
        Me.Controls.Add(Me.lblNews)
        Me.Controls.Add(Me.lvwResults)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.txtSubnetMask)
        Me.Controls.Add(Me.lblSubnetMask)
        Me.Controls.Add(Me.txtIpAddress)
        Me.Controls.Add(Me.lblIpAddress)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.mnuMain
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Pinkie"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblIpAddress As System.Windows.Forms.Label
    Friend WithEvents txtIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblSubnetMask As System.Windows.Forms.Label
    Friend WithEvents txtSubnetMask As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents lvwResults As System.Windows.Forms.ListView
    Friend WithEvents colDetail As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblNews As System.Windows.Forms.Label
End Class
End Namespace
