<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Dialog
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdAbout As System.Windows.Forms.Button
	Public WithEvents cmdRefreshDevice As System.Windows.Forms.Button
	Public WithEvents cmdCancelReceiveFile As System.Windows.Forms.Button
	Public WithEvents cmdReceiveFile As System.Windows.Forms.Button
	Public WithEvents chkAutoRefresh As System.Windows.Forms.CheckBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdCancelSendFile As System.Windows.Forms.Button
	Public WithEvents cmdSendFile As System.Windows.Forms.Button
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
	Public WithEvents img As System.Windows.Forms.PictureBox
	Public WithEvents Lbl As System.Windows.Forms.Label
	Public WithEvents shpSendFileStatus As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdAbout = New System.Windows.Forms.Button
		Me.cmdRefreshDevice = New System.Windows.Forms.Button
		Me.cmdCancelReceiveFile = New System.Windows.Forms.Button
		Me.cmdReceiveFile = New System.Windows.Forms.Button
		Me.chkAutoRefresh = New System.Windows.Forms.CheckBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdCancelSendFile = New System.Windows.Forms.Button
		Me.cmdSendFile = New System.Windows.Forms.Button
		Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.img = New System.Windows.Forms.PictureBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.shpSendFileStatus1 = New System.Windows.Forms.Label
		Me.shpSendFileStatus2 = New System.Windows.Forms.Label
		Me.lblSendFileStatus = New System.Windows.Forms.Label
		Me.shpReceiveFileStatus = New System.Windows.Forms.Label
		CType(Me.img, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdAbout
		'
		Me.cmdAbout.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAbout.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAbout.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdAbout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAbout.Location = New System.Drawing.Point(356, 32)
		Me.cmdAbout.Name = "cmdAbout"
		Me.cmdAbout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAbout.Size = New System.Drawing.Size(81, 23)
		Me.cmdAbout.TabIndex = 4
		Me.cmdAbout.Text = "About..."
		Me.cmdAbout.UseVisualStyleBackColor = True
		'
		'cmdRefreshDevice
		'
		Me.cmdRefreshDevice.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRefreshDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRefreshDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRefreshDevice.Location = New System.Drawing.Point(60, 32)
		Me.cmdRefreshDevice.Name = "cmdRefreshDevice"
		Me.cmdRefreshDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRefreshDevice.Size = New System.Drawing.Size(97, 23)
		Me.cmdRefreshDevice.TabIndex = 1
		Me.cmdRefreshDevice.Text = "&Refresh Device"
		Me.cmdRefreshDevice.UseVisualStyleBackColor = True
		'
		'cmdCancelReceiveFile
		'
		Me.cmdCancelReceiveFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancelReceiveFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancelReceiveFile.Enabled = False
		Me.cmdCancelReceiveFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancelReceiveFile.Location = New System.Drawing.Point(356, 112)
		Me.cmdCancelReceiveFile.Name = "cmdCancelReceiveFile"
		Me.cmdCancelReceiveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancelReceiveFile.Size = New System.Drawing.Size(81, 23)
		Me.cmdCancelReceiveFile.TabIndex = 11
		Me.cmdCancelReceiveFile.Text = "&Cancel"
		Me.cmdCancelReceiveFile.UseVisualStyleBackColor = True
		'
		'cmdReceiveFile
		'
		Me.cmdReceiveFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReceiveFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReceiveFile.Enabled = False
		Me.cmdReceiveFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReceiveFile.Location = New System.Drawing.Point(8, 112)
		Me.cmdReceiveFile.Name = "cmdReceiveFile"
		Me.cmdReceiveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReceiveFile.Size = New System.Drawing.Size(81, 23)
		Me.cmdReceiveFile.TabIndex = 9
		Me.cmdReceiveFile.Text = "Rece&ive File..."
		Me.cmdReceiveFile.UseVisualStyleBackColor = True
		'
		'chkAutoRefresh
		'
		Me.chkAutoRefresh.BackColor = System.Drawing.SystemColors.Control
		Me.chkAutoRefresh.Checked = True
		Me.chkAutoRefresh.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkAutoRefresh.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAutoRefresh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAutoRefresh.Location = New System.Drawing.Point(160, 36)
		Me.chkAutoRefresh.Name = "chkAutoRefresh"
		Me.chkAutoRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAutoRefresh.Size = New System.Drawing.Size(121, 17)
		Me.chkAutoRefresh.TabIndex = 2
		Me.chkAutoRefresh.Text = "&AutoRefreshDevice"
		Me.chkAutoRefresh.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(356, 8)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 23)
		Me.cmdExit.TabIndex = 3
		Me.cmdExit.Text = "&Exit"
		Me.cmdExit.UseVisualStyleBackColor = True
		'
		'cmdCancelSendFile
		'
		Me.cmdCancelSendFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancelSendFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancelSendFile.Enabled = False
		Me.cmdCancelSendFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancelSendFile.Location = New System.Drawing.Point(356, 88)
		Me.cmdCancelSendFile.Name = "cmdCancelSendFile"
		Me.cmdCancelSendFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancelSendFile.Size = New System.Drawing.Size(81, 23)
		Me.cmdCancelSendFile.TabIndex = 8
		Me.cmdCancelSendFile.Text = "&Cancel"
		Me.cmdCancelSendFile.UseVisualStyleBackColor = True
		'
		'cmdSendFile
		'
		Me.cmdSendFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSendFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSendFile.Enabled = False
		Me.cmdSendFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSendFile.Location = New System.Drawing.Point(8, 88)
		Me.cmdSendFile.Name = "cmdSendFile"
		Me.cmdSendFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSendFile.Size = New System.Drawing.Size(81, 23)
		Me.cmdSendFile.TabIndex = 6
		Me.cmdSendFile.Text = "&Send File..."
		Me.cmdSendFile.UseVisualStyleBackColor = True
		'
		'img
		'
		Me.img.Cursor = System.Windows.Forms.Cursors.Default
		Me.img.Enabled = False
		Me.img.Image = CType(resources.GetObject("img.Image"), System.Drawing.Image)
		Me.img.Location = New System.Drawing.Point(8, 8)
		Me.img.Name = "img"
		Me.img.Size = New System.Drawing.Size(48, 48)
		Me.img.TabIndex = 16
		Me.img.TabStop = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(62, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(16, 13)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "..."
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(5, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(61, 13)
		Me.Label2.TabIndex = 18
		Me.Label2.Text = "Filetransfer:"
		'
		'shpSendFileStatus1
		'
		Me.shpSendFileStatus1.BackColor = System.Drawing.SystemColors.Window
		Me.shpSendFileStatus1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.shpSendFileStatus1.Location = New System.Drawing.Point(92, 88)
		Me.shpSendFileStatus1.Name = "shpSendFileStatus1"
		Me.shpSendFileStatus1.Size = New System.Drawing.Size(261, 23)
		Me.shpSendFileStatus1.TabIndex = 19
		'
		'shpSendFileStatus2
		'
		Me.shpSendFileStatus2.BackColor = System.Drawing.SystemColors.Highlight
		Me.shpSendFileStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.shpSendFileStatus2.Location = New System.Drawing.Point(93, 88)
		Me.shpSendFileStatus2.Name = "shpSendFileStatus2"
		Me.shpSendFileStatus2.Size = New System.Drawing.Size(133, 23)
		Me.shpSendFileStatus2.TabIndex = 20
		Me.shpSendFileStatus2.Visible = False
		'
		'lblSendFileStatus
		'
		Me.lblSendFileStatus.BackColor = System.Drawing.Color.Transparent
		Me.lblSendFileStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSendFileStatus.Location = New System.Drawing.Point(156, 92)
		Me.lblSendFileStatus.Name = "lblSendFileStatus"
		Me.lblSendFileStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSendFileStatus.Size = New System.Drawing.Size(133, 15)
		Me.lblSendFileStatus.TabIndex = 21
		Me.lblSendFileStatus.Text = "xxx%"
		Me.lblSendFileStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblSendFileStatus.Visible = False
		'
		'shpReceiveFileStatus
		'
		Me.shpReceiveFileStatus.BackColor = System.Drawing.SystemColors.Window
		Me.shpReceiveFileStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.shpReceiveFileStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.shpReceiveFileStatus.Location = New System.Drawing.Point(92, 112)
		Me.shpReceiveFileStatus.Name = "shpReceiveFileStatus"
		Me.shpReceiveFileStatus.Size = New System.Drawing.Size(261, 23)
		Me.shpReceiveFileStatus.TabIndex = 22
		Me.shpReceiveFileStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Dialog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdAbout
		Me.ClientSize = New System.Drawing.Size(443, 143)
		Me.Controls.Add(Me.shpReceiveFileStatus)
		Me.Controls.Add(Me.lblSendFileStatus)
		Me.Controls.Add(Me.shpSendFileStatus2)
		Me.Controls.Add(Me.shpSendFileStatus1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.cmdAbout)
		Me.Controls.Add(Me.cmdRefreshDevice)
		Me.Controls.Add(Me.cmdCancelReceiveFile)
		Me.Controls.Add(Me.cmdReceiveFile)
		Me.Controls.Add(Me.chkAutoRefresh)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdCancelSendFile)
		Me.Controls.Add(Me.cmdSendFile)
		Me.Controls.Add(Me.img)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(115, 127)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Dialog"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "ActiveRed-Sample"
		CType(Me.img, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents shpSendFileStatus1 As System.Windows.Forms.Label
	Public WithEvents shpSendFileStatus2 As System.Windows.Forms.Label
	Public WithEvents lblSendFileStatus As System.Windows.Forms.Label
	Public WithEvents shpReceiveFileStatus As System.Windows.Forms.Label
#End Region 
End Class
