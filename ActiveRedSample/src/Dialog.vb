''' <summary>
''' A Windows Forms window that runs infrared file transfers through a COM object held in
''' ctrlActiveRed, and handles that object's events. The send and receive handlers disable nearly
''' every control and wait on a transfer call. Each known result code from that call maps to a
''' message box, and the controls are re-enabled afterwards. The Sending and Receiving handlers
''' drive the progress bar and status labels, and the Received handler asks whether the stored file
''' should be deleted. Exit and form closing both check SendReceiveState, so an active transfer is
''' cancelled or the close is refused. Load and DeviceAvailableChanged keep Label1 in step with
''' infrared and device availability.
''' </summary>
Friend Class Dialog
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The object is created late-bound by its ProgID, so that class must be registered on the
	''' machine. WithEvents lets the Handles clauses below receive its events.
	''' </summary>
	Private WithEvents ctrlActiveRed As VeldaNor.clsActiveRed = CreateObject("VeldaNor.clsActiveRed")
	
	
	Private Sub chkAutoRefresh_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAutoRefresh.CheckStateChanged
		'AutoRefreshDevice-Eigenschaft von ActiveRed setzen
		ctrlActiveRed.AutoRefreshDevice = CType(IIf(chkAutoRefresh.CheckState = System.Windows.Forms.CheckState.Unchecked, False, True), Boolean)
	End Sub
	
	Private Sub cmdAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbout.Click
		' Any error raised by the about call is skipped, so the click cannot throw.
		On Error Resume Next
		
		'Über-Dialog anzeigen
		ctrlActiveRed.ShowAbout()
	End Sub
	
	Private Sub cmdCancelReceiveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelReceiveFile.Click
		' Both cancel buttons call the same CancelSendReceive, so this handler does not tell
		' sending apart from receiving.
		ctrlActiveRed.CancelSendReceive()
	End Sub
	
	Private Sub cmdCancelSendFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelSendFile.Click
		ctrlActiveRed.CancelSendReceive()
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		'Wenn gerade noch Verbindungen aktiv, dann abfangen und Verbindungen geregelt beenden
		If ctrlActiveRed.SendReceiveState <> VeldaNor.ActiveRedSendReceiveState.arsrs_NONE Then
			ctrlActiveRed.CancelSendReceive()
		Else
			'Programm beenden
			Me.Close()
		End If
	End Sub
	
	Private Sub cmdReceiveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReceiveFile.Click
		' Resume Next lets the loop continue if setting Enabled fails on any control. Only the
		' form's direct children are walked, and nested controls follow their container.
		On Error Resume Next 'controls DISABLEN
		Dim MyTmpControl As Windows.Forms.Control
		For Each MyTmpControl In Me.Controls
			Select Case MyTmpControl.Name
				' These three stay usable during the wait so the user can cancel or exit.
				' Everything else is disabled, including both start buttons, so a second transfer
				' cannot be started from this form.
				Case "shpReceiveFileStatus", "cmdCancelReceiveFile", "cmdExit"
					MyTmpControl.Enabled = True
				Case Else
					MyTmpControl.Enabled = False
			End Select
		Next MyTmpControl
		On Error GoTo 0
		shpReceiveFileStatus.Text = "initialize..."
		shpReceiveFileStatus.Visible = True
		shpReceiveFileStatus.BackColor = System.Drawing.SystemColors.Highlight
		' DoEvents lets the status label paint before the receive call below starts waiting.
		Windows.Forms.Application.DoEvents()
		
		'***********************************************************
		'* Auf Dateiempfang warten - DAS DAUERT EINE WELE!!!       *
		'***********************************************************
		Select Case ctrlActiveRed.ReceiveFile(True)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_SUCCESS
				MsgBox("File Received!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_CANCEL
				MsgBox("Receiving progress cancelled by app!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_BUSY
				MsgBox("We are already waiting for a filetransfer or transfer" & "ring a file! Please wait!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_ERRSYSTEM
				MsgBox("Infrared not supported!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_ERRNOTCONNECTABLE
				MsgBox("Incoming connections not allowed on this system!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedReceiveFileResult.arrfr_INTERNALERROR
				MsgBox("Error in ActiveRed-Control!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			' Unlisted codes show no message and fall through to re-enabling the controls.
			Case Else 'andere Fehlercodes
		End Select
		
		shpReceiveFileStatus.Text = ""
		On Error Resume Next 'controls ENABLEN
		' Every control except the two cancel buttons becomes enabled, whatever its state was
		' before the transfer.
		For	Each MyTmpControl in Me.Controls
			Select Case MyTmpControl.Name
				Case "cmdCancelSendFile", "cmdCancelReceiveFile"
					MyTmpControl.Enabled = False
				Case Else
					MyTmpControl.Enabled = True
			End Select
		Next MyTmpControl
		On Error GoTo 0
	End Sub
	
	Private Sub cmdRefreshDevice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefreshDevice.Click
		'Gerät aktualisieren udn MINIMALE DLL-INITIALISIERUNG!
		ctrlActiveRed.RefreshDevice()
	End Sub
	
	Private Sub cmdSendFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSendFile.Click
		Dim lOriginalFilename As String
		Dim MyTmpControl As Windows.Forms.Control
		
		'***********************************************************
		'* DATEINAMEN ABFRAGEN UND DANN AUCH DATEI SENDEN         *
		'***********************************************************
		lOriginalFilename = ""
		With CommonDialog1Open
			.DefaultExt = ""
			.Title = "Send file"
			' The filter has two entries: all files, and a combined bmp/jpg/mp3/wma entry.
			.Filter = "All Files (*.*)|*.*|*.bmp;*.jpg;*.mp3;*.wma|*.bmp;*.jpg;*.mp3;*.wma"
			' FilterIndex is 1-based. Whenever it is 1 it is moved to 2, so the media entry is
			' preselected and the all-files entry never is.
			If .FilterIndex = 1 Then
				.FilterIndex = 2
			End If
			' The application folder is used only when no initial directory has been set yet.
			If .InitialDirectory = "" Then .InitialDirectory = My.Application.Info.DirectoryPath
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then lOriginalFilename = .FileName
		End With
		
		' Cancelling the file dialog leaves the name empty, so nothing is sent and no control
		' state changes.
		If lOriginalFilename = "" Then
			Exit Sub
		End If
		
		On Error Resume Next 'controls DISABLEN
		For Each MyTmpControl In Me.Controls
			Select Case MyTmpControl.Name
				Case "lblSendFileStatus", "cmdCancelSendFile", "cmdExit"
					MyTmpControl.Enabled = True
				Case Else
					MyTmpControl.Enabled = False
			End Select
		Next MyTmpControl
		On Error GoTo 0
		
		' shpSendFileStatus2 is the filled part of the bar. It starts at width 1 and the Sending
		' handler sizes it against shpSendFileStatus1.
		lblSendFileStatus.Text = "initialize..."
		lblSendFileStatus.Visible = True
		shpSendFileStatus2.Width = 1
		shpSendFileStatus2.Visible = True
		' Refresh repaints the form right away, so the reset bar and label show before SendFile
		' runs.
		Refresh()
		
		' The chosen path is passed to SendFile, and its result code selects the message.
		Select Case ctrlActiveRed.SendFile(lOriginalFilename, True)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_SUCCESS
				MsgBox("File send!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_CANCEL
				MsgBox("Sending progress cancelled by app!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_CANCELERROR
				MsgBox("Sending progress cancelled by device!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_TIMEOUT
				MsgBox("Time out! Sending progress cancelled!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_BUSY
				MsgBox("We are already waiting for a filetransfer or transfer" & "ring a file! Please wait!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_ERRSYSTEM
				MsgBox("Infrared not supported!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_ERRNODEVICE
				MsgBox("No device in range!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_ERRFILE
				MsgBox("Filename not valid!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case VeldaNor.ActiveRedSendFileResult.arsfr_INTERNALERROR
				MsgBox("Error in ActiveRed-Control!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly)
			Case Else 'andere Fehlercodes
		End Select
		' The progress widgets are hidden after every outcome, including codes with no message.
		lblSendFileStatus.Visible = False
		shpSendFileStatus2.Visible = False
		
		On Error Resume Next 'controls ENABLEN
		For	Each MyTmpControl in Me.Controls
			Select Case MyTmpControl.Name
				Case "cmdCancelSendFile", "cmdCancelReceiveFile"
					MyTmpControl.Enabled = False
				Case Else
					MyTmpControl.Enabled = True
			End Select
		Next MyTmpControl
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' The setup ends by setting CheckState from AutoRefreshDevice (True gives 1, Checked). If that
	''' changes the box, CheckStateChanged fires and writes the same value back.
	''' </summary>
	Private Sub Dialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'****** FUNKTIONSFÄHIGKEIT des Infrarotanschlusses wird schon beim laden geprüft
		If Not ctrlActiveRed.InfraredAvailable Then
			Label1.Text = "INFRARED NOT SUPPORTED!"
			Label1.ForeColor = System.Drawing.Color.Red
			
			cmdRefreshDevice.Enabled = False
			chkAutoRefresh.Enabled = False
			cmdSendFile.Enabled = False
			cmdReceiveFile.Enabled = False
			
		ElseIf Not ctrlActiveRed.DeviceAvailable Then
			Label1.Text = "NO DEVICE IN RANGE!"
			Label1.ForeColor = System.Drawing.Color.Red
			
			cmdRefreshDevice.Enabled = True
			chkAutoRefresh.Enabled = True
			cmdSendFile.Enabled = True
			cmdReceiveFile.Enabled = True
		Else
			Label1.Text = "Device in range. Klick 'Send File...' or 'Receive file...'"
			Label1.ForeColor = System.Drawing.SystemColors.ControlText
			
			cmdRefreshDevice.Enabled = True
			chkAutoRefresh.Enabled = True
			cmdSendFile.Enabled = True
			cmdReceiveFile.Enabled = True
		End If
		
		'AutoRefreshDevice-CheckBox entsprechend einstellen
		chkAutoRefresh.CheckState = CType(IIf(ctrlActiveRed.AutoRefreshDevice, 1, 0), System.Windows.Forms.CheckState)
	End Sub
	
	Private Sub Dialog_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		'Wenn gerade noch Verbindungen aktiv, dann abfangen und Verbindungen geregelt beenden
		Dim Cancel As Boolean = eventArgs.Cancel
		' While a transfer is active, any close request is refused with a beep. The transfer has
		' to be cancelled first, for example with cmdExit.
		If ctrlActiveRed.SendReceiveState <> VeldaNor.ActiveRedSendReceiveState.arsrs_NONE Then
			Beep()
			Cancel = True
			eventArgs.Cancel = Cancel
		Else
			eventArgs.Cancel = Cancel
			Exit Sub 'Cancel bleibt faulse -> Programm beenden
		End If
	End Sub
	
	''' <summary>
	''' Only Label1 changes here. Button enabled states are left as they are.
	''' </summary>
	Private Sub ctrlActiveRed_DeviceAvailableChanged() Handles ctrlActiveRed.DeviceAvailableChanged
		If Not ctrlActiveRed.DeviceAvailable Then
			Label1.Text = "NO DEVICE IN RANGE!"
			Label1.ForeColor = System.Drawing.Color.Red
		Else
			Label1.Text = "Device in range. Klick 'Send File...' or 'Receive file...'"
			Label1.ForeColor = System.Drawing.SystemColors.ControlText
		End If
	End Sub
	
	''' <summary>
	''' DeleteFile is ByRef, so answering Yes passes True back to the component. Answering No leaves
	''' it at the value it came in with.
	''' </summary>
	Private Sub ctrlActiveRed_Received(ByVal File As String, ByVal OriginalFilename As String, ByRef DeleteFile As Boolean) Handles ctrlActiveRed.Received
		Dim MyText As String
		' "\n", "\t" and "\%" are plain text, not VB escapes. Each Replace with count 1 fills the
		' first remaining "\%", so File goes into the first slot and OriginalFilename into the
		' second. Newlines and tabs are substituted after that.
		MyText = "We successfully received a file.\n\n"
		MyText = MyText & "Received file:    \t\%\n"
		MyText = MyText & "Original filename:\t\%\n\n"
		MyText = MyText & "Delete file after processing this event?"
		MyText = Replace(MyText, "\%", File, 1, 1)
		MyText = Replace(MyText, "\%", OriginalFilename, 1, 1)
		MyText = Replace(MyText, "\n", vbCrLf)
		MyText = Replace(MyText, "\t", vbTab)
		If MsgBox(MyText, MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
			DeleteFile = True
		End If
	End Sub
	
	Private Sub ctrlActiveRed_Receiving(ByVal DeviceInRange As Boolean, ByVal ReceivingTime As Integer, ByRef Cancel As Boolean) Handles ctrlActiveRed.Receiving
		Dim lStatusText As String
		If Not DeviceInRange Then
			lStatusText = "NO DEVICE... (waiting \% seconds)"
		Else
			lStatusText = "Device in range... (waiting \% seconds)"
		End If
		' ReceivingTime is divided by 1000 to show seconds, so 2500 gives "2.5" in the current
		' culture's format. Count -1 replaces every placeholder.
		lStatusText = Replace(lStatusText, "\%", (ReceivingTime / 1000).ToString, 1, -1)
		
		'PROGRESSBAR: LABEL MIT STATUSTEXT
		If shpReceiveFileStatus.Text <> lStatusText Then
			shpReceiveFileStatus.Text = lStatusText
			shpReceiveFileStatus.Refresh()
		End If
	End Sub
	
	
	Private Sub ctrlActiveRed_Sending(ByVal State As VeldaNor.ActiveRedSendFileState, ByVal PercentComplete As Integer, ByRef Cancel As Boolean) Handles ctrlActiveRed.Sending
		Dim lStatusText As String
		lStatusText = ""
		
		'PROGRESSBAR: BALKEN AKTUALISIEREN
		Select Case PercentComplete
			Case 0
				shpSendFileStatus2.Width = 1
			Case 1 To 99
				shpSendFileStatus2.Width = CInt(shpSendFileStatus1.Width * PercentComplete / 100)
			Case 100
				shpSendFileStatus2.Width = shpSendFileStatus1.Width
		End Select
		shpSendFileStatus1.Refresh()
		
		'PROGRESSBAR: LABEL MIT STATUSTEXT
		Select Case State
			Case VeldaNor.ActiveRedSendFileState.arsfs_PREPARE
				lStatusText = "initialize..."
			Case VeldaNor.ActiveRedSendFileState.arsfs_CONNECT
				lStatusText = "connecting..."
			Case VeldaNor.ActiveRedSendFileState.arsfs_SEND
				' At 42 percent this yields "sending... 42%". States not listed here leave the
				' text empty, which clears the label.
				lStatusText = Replace("sending... \%%", "\%", PercentComplete.ToString)
		End Select
		If lblSendFileStatus.Text <> lStatusText Then
			lblSendFileStatus.Text = lStatusText
			lblSendFileStatus.Refresh()
		End If
	End Sub
End Class
