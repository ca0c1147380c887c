Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Plays the user at the dialog. It makes the folder that stands for the infrared link, points
''' ACTIVERED_LINK at it and opens the dialog. Mono shows the file dialog and the message boxes as
''' modal forms of the application, so a Windows Forms timer finds them while the dialog waits on
''' them and takes the queued steps one by one, each once it is ready.
''' </summary>
Friend NotInheritable Class User
	Implements IDisposable

	Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Public ReadOnly Link As String = Path.Combine(Folder, "link")
	Public ReadOnly Messages As New List(Of String)
	Public ReadOnly Dialog As Dialog
	Private ReadOnly steps As New Queue(Of KeyValuePair(Of Func(Of Boolean), Action))
	Private ReadOnly waited As New Stopwatch()
	Private failure As Exception
	Private WithEvents clock As New Timer With {.Interval = 50}

	Public Sub New(Optional infrared As Boolean = True, Optional device As Boolean = True)
		Directory.CreateDirectory(Folder)
		If device Then Directory.CreateDirectory(Link)
		Environment.SetEnvironmentVariable("ACTIVERED_LINK", If(infrared, Link, Nothing))
		Dialog = New Dialog()
		Dialog.Show()
		clock.Start()
	End Sub

	''' <summary>Queues a step: once ready returns True, act runs.</summary>
	Public Sub [When](ready As Func(Of Boolean), act As Action)
		steps.Enqueue(New KeyValuePair(Of Func(Of Boolean), Action)(ready, act))
	End Sub

	''' <summary>Answers the next message box with the named button, noting its text.</summary>
	Public Sub Answer(button As String)
		[When](Function() Box() IsNot Nothing,
			Sub()
				Dim shown = Box()
				Messages.Add(Text(shown))
				Click(shown, button)
			End Sub)
	End Sub

	''' <summary>
	''' Types the name into the file dialog and opens it; vanish deletes the file then. With no
	''' name, it presses Cancel.
	''' </summary>
	Public Sub Choose(file As String, Optional vanish As Boolean = False)
		[When](Function() Modal("DialogForm") IsNot Nothing,
			Sub()
				Dim chooser = Modal("DialogForm")
				If file Is Nothing Then
					Click(chooser, "Cancel")
					Return
				End If
				chooser.ActiveControl.Text = file
				Click(chooser, "Open")
				If vanish Then IO.File.Delete(file)
			End Sub)
	End Sub

	Public Function Box() As Form
		Return Modal("MessageBoxForm")
	End Function

	Public Shared Function Text(box As Form) As String
		Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
	End Function

	''' <summary>Lets the message loop run until done returns True or the time is up.</summary>
	Public Shared Function Within(milliseconds As Integer, done As Func(Of Boolean)) As Boolean
		Dim time = Stopwatch.StartNew()
		Do Until done()
			If time.ElapsedMilliseconds > milliseconds Then Return False
			Application.DoEvents()
			Threading.Thread.Sleep(20)
		Loop
		Return True
	End Function

	Private Shared Function Modal(kind As String) As Form
		Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.GetType().Name = kind)
	End Function

	Private Shared Sub Click(owner As Form, button As String)
		owner.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
	End Sub

	' A step that fails, or is not ready within 20 seconds, ends the steps; the dialog is then let
	' go on, cancelling its transfer and closing what it waits on, so that the test ends and
	' reports the failure from Dispose.
	Private Sub clock_Tick(sender As Object, e As EventArgs) Handles clock.Tick
		If failure IsNot Nothing Then
			Dialog.cmdCancelSendFile.PerformClick()
			Dialog.cmdCancelReceiveFile.PerformClick()
			For Each waiting In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
				waiting.Close()
			Next
		ElseIf steps.Count > 0 Then
			waited.Start()
			Try
				If steps.Peek().Key.Invoke() Then
					steps.Dequeue().Value.Invoke()
					waited.Reset()
				ElseIf waited.ElapsedMilliseconds > 20000 Then
					Throw New TimeoutException("A step of the user was never ready.")
				End If
			Catch ex As Exception
				failure = ex
			End Try
		End If
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		clock.Stop()
		Dialog.chkAutoRefresh.CheckState = CheckState.Unchecked
		Dialog.Dispose()
		Directory.Delete(Folder, True)
		If failure IsNot Nothing Then Throw New Exception("A step of the user failed.", failure)
	End Sub
End Class
