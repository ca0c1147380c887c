Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each job of the dialog, driven as a user does, through the infrared component that the dialog
''' makes for itself. All tests are in this one class so that they run one at a time, as they share
''' ACTIVERED_LINK.
''' </summary>
Public Class DialogTests
	''' <summary>
	''' Exact status text that Label1 shows when the link folder exists. The assertions compare
	''' whole strings, so these constants must match the dialog character for character.
	''' </summary>
	Private Const InRange As String = "Device in range. Klick 'Send File...' or 'Receive file...'"
	Private Const NoDevice As String = "NO DEVICE IN RANGE!"

	' The receive status line shows that ReceiveFile is waiting with the device in range.
	Private Shared Function Waiting(user As User) As Boolean
		' Only the start of the text is compared. The tests use it as the sign that the dialog is
		' blocked in a receive, waiting for a file to reach the link.
		Return user.Dialog.shpReceiveFileStatus.Text.StartsWith("Device in range...")
	End Function

	''' <summary>
	''' With infrared False, User sets ACTIVERED_LINK to Nothing, and with device False the link
	''' folder is never made. The second row shows that both transfer buttons stay enabled while
	''' infrared is on, even with no device in range.
	''' </summary>
	<Theory>
	<InlineData(True, True, InRange, True)>
	<InlineData(True, False, NoDevice, True)>
	<InlineData(False, False, "INFRARED NOT SUPPORTED!", False)>
	Sub OpeningShowsTheStateOfTheLink(infrared As Boolean, device As Boolean, status As String, canTransfer As Boolean)
		Using user As New User(infrared, device)
			Assert.Equal(status, user.Dialog.Label1.Text)
			Assert.Equal(canTransfer, user.Dialog.cmdSendFile.Enabled)
			Assert.Equal(canTransfer, user.Dialog.cmdReceiveFile.Enabled)
		End Using
	End Sub

	<Fact>
	Sub AutoRefreshFollowsTheFolderOnlyWhileChecked()
		Using user As New User()
			Assert.Equal(CheckState.Checked, user.Dialog.chkAutoRefresh.CheckState)
			Directory.Delete(user.Link)
			' With auto refresh checked, deleting the folder must turn the label to NoDevice
			' within 3 seconds, with no click.
			Assert.True(User.Within(3000, Function() user.Dialog.Label1.Text = NoDevice))
			user.Dialog.chkAutoRefresh.CheckState = CheckState.Unchecked
			Directory.CreateDirectory(user.Link)
			' Within returns False only if InRange never showed during the 2.5 seconds after
			' unchecking, even though the folder is back.
			Assert.False(User.Within(2500, Function() user.Dialog.Label1.Text = InRange))
		End Using
	End Sub

	<Fact>
	Sub RefreshDeviceFollowsTheFolder()
		Using user As New User()
			' Auto refresh goes off first, so that only the clicks change the label and no timer
			' update races the assertion after each click.
			user.Dialog.chkAutoRefresh.CheckState = CheckState.Unchecked
			Directory.Delete(user.Link)
			user.Dialog.cmdRefreshDevice.PerformClick()
			Assert.Equal(NoDevice, user.Dialog.Label1.Text)
			Directory.CreateDirectory(user.Link)
			user.Dialog.cmdRefreshDevice.PerformClick()
			Assert.Equal(InRange, user.Dialog.Label1.Text)
		End Using
	End Sub

	<Fact>
	Sub SendFileSendsEachChosenFileWhole()
		Using user As New User()
			Dim photo = Path.Combine(user.Folder, "photo.jpg"), song = Path.Combine(user.Folder, "song.mp3")
			' The values i Mod 251 cycle through 0 to 250, so index 300 holds 49. A copy that is
			' cut short or shifted would therefore differ from the original.
			File.WriteAllBytes(photo, Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray())
			File.WriteAllText(song, "la la la")
			For Each chosen In {photo, song}
				' PerformClick does not return while the file dialog and message box are open. So
				' Choose and then Answer must be queued before the click, and User's timer takes
				' them in that order.
				user.Choose(chosen)
				user.Answer("OK")
				user.Dialog.cmdSendFile.PerformClick()
			Next
			' Cancel in the file dialog sends nothing, not the file chosen last time; a message box
			' of a send would be answered and noted.
			user.Choose(Nothing)
			user.Answer("OK")
			user.Dialog.cmdSendFile.PerformClick()
			Assert.Equal({"File send!", "File send!"}, user.Messages)
			Assert.Equal(File.ReadAllBytes(photo), File.ReadAllBytes(Path.Combine(user.Link, "photo.jpg")))
			Assert.Equal("la la la", File.ReadAllText(Path.Combine(user.Link, "song.mp3")))
			' Exactly two files means the cancelled third click copied nothing.
			Assert.Equal(2, Directory.GetFiles(user.Link).Length)
		End Using
	End Sub

	<Fact>
	Sub SendFileOfAMissingFileSaysTheNameIsNotValid()
		Using user As New User()
			Dim gone = Path.Combine(user.Folder, "gone.bmp")
			File.WriteAllText(gone, "")
			' The file is deleted right after Open is clicked, so the dialog is given a name that
			' no longer exists.
			user.Choose(gone, vanish:=True)
			user.Answer("OK")
			user.Dialog.cmdSendFile.PerformClick()
			Assert.Equal({"Filename not valid!"}, user.Messages)
		End Using
	End Sub

	<Fact>
	Sub CancelWhileSendingLeavesNoFile()
		Using user As New User()
			Dim photo = Path.Combine(user.Folder, "photo.jpg")
			' 100000 bytes keep the send running long enough for the queued cancel step to click
			' while "sending..." is shown.
			File.WriteAllBytes(photo, New Byte(99999) {})
			user.Choose(photo)
			user.When(Function() user.Dialog.lblSendFileStatus.Text.StartsWith("sending..."), Sub() user.Dialog.cmdCancelSendFile.PerformClick())
			user.Answer("OK")
			user.Dialog.cmdSendFile.PerformClick()
			Assert.Equal({"Sending progress cancelled by app!"}, user.Messages)
			Assert.Empty(Directory.GetFileSystemEntries(user.Link))
		End Using
	End Sub

	<Fact>
	Sub ReceiveFileTakesAFilePutIntoTheFolder()
		Using user As New User()
			Dim received As String = Nothing, content As String = Nothing
			' The file is written only once the dialog is waiting, so it arrives during the wait
			' rather than being there beforehand.
			user.When(Function() Waiting(user), Sub() File.WriteAllText(Path.Combine(user.Link, "note.txt"), "hello"))
			user.When(Function() user.Box() IsNot Nothing,
				Sub()
					' The third line of the box reads a label, a tab and the path of the received
					' file. This step is queued ahead of Answer("Yes"), so the file is read while
					' the box is still open, before it is removed.
					received = User.Text(user.Box()).Split({vbCrLf}, StringSplitOptions.None)(2).Split(vbTab)(1)
					content = File.ReadAllText(received)
				End Sub)
			' Yes answers the box with the original filename, which is Messages(0). OK answers the
			' "File Received!" box that follows.
			user.Answer("Yes")
			user.Answer("OK")
			user.Dialog.cmdReceiveFile.PerformClick()
			Assert.Equal("hello", content)
			Assert.Contains("Original filename:" & vbTab & "note.txt", user.Messages(0))
			Assert.False(File.Exists(received))
			Assert.Equal("File Received!", user.Messages(1))
			Assert.Empty(Directory.GetFiles(user.Link))
		End Using
	End Sub

	<Fact>
	Sub CancelWhileReceiving()
		Using user As New User()
			user.When(Function() Waiting(user),
				Sub()
					Assert.True(user.Dialog.shpReceiveFileStatus.Enabled)
					user.Dialog.cmdCancelReceiveFile.PerformClick()
				End Sub)
			user.Answer("OK")
			user.Dialog.cmdReceiveFile.PerformClick()
			Assert.Equal({"Receiving progress cancelled by app!"}, user.Messages)
		End Using
	End Sub

	<Fact>
	Sub ExitCancelsATransferAndClosesWhenIdle()
		Using user As New User()
			user.When(Function() Waiting(user),
				Sub()
					' Closing during a receive leaves the dialog undisposed. Exit then cancels the
					' receive, and a second Exit, once idle, disposes the dialog.
					user.Dialog.Close()
					Assert.False(user.Dialog.IsDisposed)
					user.Dialog.cmdExit.PerformClick()
				End Sub)
			user.Answer("OK")
			user.Dialog.cmdReceiveFile.PerformClick()
			Assert.Equal({"Receiving progress cancelled by app!"}, user.Messages)
			Assert.True(user.Dialog.Visible)
			user.Dialog.cmdExit.PerformClick()
			Assert.True(user.Dialog.IsDisposed)
		End Using
	End Sub

	<Fact>
	Sub AboutOpensTheComponentsAboutBox()
		Using user As New User()
			' The answer is queued before the click, because the about box blocks cmdAbout's click
			' until it is closed.
			user.Answer("OK")
			user.Dialog.cmdAbout.PerformClick()
			Assert.StartsWith("Stand-in for the infrared component", user.Messages.Single())
		End Using
	End Sub
End Class
