'Tests of what the editor does, used through Form1's own buttons on copies of stubs/pango.exe.
' The buttons open modal dialogs, so Answer starts a timer that answers them as a user would.
Public Class EditorTests
	Implements IDisposable

	''' <summary>
	''' Offset in pango.exe of the first byte of map 1. Map m, tile i sits at MapStart + 187 * (m -
	''' 1) + i, so tile 44 of map 2 is at 24059 + 187 + 44 = 24290.
	''' </summary>
	Const MapStart = 24059
	''' <summary>
	''' Each test instance gets its own random temp folder, so the copies made by different tests
	''' never collide. Dispose deletes the folder with everything in it.
	''' </summary>
	Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Private ReadOnly exe As String = Path.Combine(dir, "pango.exe")
	Private ReadOnly editor As New Form1
	''' <summary>
	''' Every timer that Answer starts is kept here, so Dispose can release the ones whose dialog
	''' never appeared.
	''' </summary>
	Private ReadOnly answering As New List(Of Timer)
	Private dialog As Form	'The last dialog answered, kept for the test to read

	Public Sub New()
		Directory.CreateDirectory(dir)
		' The stub is copied beside the test binaries, so tests that rewrite bytes change only
		' their own copy.
		File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs", "pango.exe"), exe)
		editor.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		' This is queued before Close so any unsaved-changes prompt gets answered. If no prompt
		' appears, the timer keeps ticking until it is disposed below.
		Answer("Yes")	'Closing asks first where changes are not saved
		If Not editor.IsDisposed Then editor.Close()
		For Each timer In answering
			timer.Dispose()
		Next
		Directory.Delete(dir, True)
	End Sub

	'Answers the next dialog over the editor that has the button whose text, less '&', is button:
	' types text into its focused control where given, then clicks that button.
	Private Sub Answer(ByVal button As String, Optional ByVal text As String = Nothing)
		' A WinForms timer ticks on the UI thread. A modal dialog pumps messages while it is open,
		' so this handler runs while PerformClick is still blocked inside that dialog.
		Dim timer As New Timer With {.Interval = 50}
		dialog = Nothing
		answering.Add(timer)
		AddHandler timer.Tick, Sub()
			Dim last As Form = Application.OpenForms(Application.OpenForms.Count - 1)
			' Skips the editor itself and the dialog just answered, which can stay topmost for a
			' tick after its click. A second queued Answer therefore waits for the next dialog
			' instead of clicking in the old one.
			If TypeOf last Is Form1 Or last Is dialog Then Exit Sub
			' Walks the dialog's control tree breadth-first, since a button may sit inside a panel
			' or other container.
			Dim pending As New Queue(Of Control)({last})
			While pending.Count > 0
				Dim control = pending.Dequeue()
				If TypeOf control Is Button AndAlso control.Text.Replace("&", "") = button Then
					timer.Stop()
					dialog = last
					' The text is typed before the click, as when a file name goes into a file
					' dialog's focused box.
					If text IsNot Nothing Then last.ActiveControl.Text = text
					CType(control, Button).PerformClick()
					Exit Sub
				End If
				For Each child As Control In control.Controls
					pending.Enqueue(child)
				Next
			End While
		End Sub
		timer.Start()
	End Sub

	Private Sub Click(ByVal handler As String, ByVal sender As Control, ByVal button As MouseButtons)
		' Reflection lets the test choose the mouse button, which PerformClick cannot do. The
		' handler receives one click at (0,0).
		GetType(Form1).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(editor, {sender, New MouseEventArgs(button, 1, 0, 0, 0)})
	End Sub

	Private Function Tile(ByVal index As Integer) As Label
		Return CType(editor.Controls("picBlock" & index.ToString("000")), Label)
	End Function

	'Writes a pango.exe, in a folder of its own, that ends before the last map
	Private Function Truncated(ByVal bytes As Byte()) As String
		Dim pango = Path.Combine(Directory.CreateDirectory(Path.Combine(dir, "truncated")).FullName, "pango.exe")
		' Keeps the bytes of 15 maps and cuts off the 16th: 24059 + 187 * 15 = 26864 bytes.
		File.WriteAllBytes(pango, bytes.Take(MapStart + 187 * 15).ToArray())
		Return pango
	End Function

	'Picks file in the dialog that button opens, and answers the error the editor shows for it
	Private Sub PickRefused(ByVal button As Button, ByVal file As String)
		' Both answers are queued before the click. Open answers the file dialog, and OK then
		' closes the error box, which is what dialog holds afterwards.
		Answer("Open", file)
		Answer("OK")
		button.PerformClick()
		Assert.Equal("Error", dialog.Text)
	End Sub

	Private Sub Connect()
		Answer("Open", exe)
		editor.btnConnect.PerformClick()
	End Sub

	<Fact>
	Public Sub StartKeepsTheEditorRunning()
		' Runs the built application under mono as a separate process.
		Dim program = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe") & """")
		Try
			' Passes only if the program is still running after four seconds, meaning start-up did
			' not exit at once.
			Assert.False(program.WaitForExit(4000))
		Finally
			' Killed in Finally so that a passing test leaves no process behind.
			If Not program.HasExited Then program.Kill()
		End Try
	End Sub

	<Fact>
	Public Sub ConnectShowsMapOneAndEnablesEditing()
		Dim bytes = File.ReadAllBytes(exe)
		' A byte that matches no item, which the test expects to see drawn as a red tile 5.
		bytes(MapStart + 5) = 7
		File.WriteAllBytes(exe, bytes)
		' Cancelling the file dialog must leave editing disabled.
		Answer("Cancel")
		editor.btnConnect.PerformClick()
		Assert.False(editor.btnNext.Enabled)
		'A file too short to hold the maps is refused with an error
		PickRefused(editor.btnConnect, Truncated(bytes))
		Assert.False(editor.btnNext.Enabled)

		Connect()
		Assert.Equal("1", editor.lblMap.Text)
		Assert.Same(editor.picBlock.Image, Tile(18).Image)
		Assert.Same(editor.picStar.Image, Tile(35).Image)
		Assert.Equal(Color.Red, Tile(5).BackColor)
		For Each control As Control In {editor.btnBack, editor.btnNext, editor.btnDefault, editor.btnSave, editor.btnLoadMap, editor.chkDrawActors}
			Assert.True(control.Enabled, control.Name)
		Next
		' Write stays disabled until something changes.
		Assert.False(editor.btnWrite.Enabled)
	End Sub

	<Fact>
	Public Sub PrevAndNextWrapAround()
		Connect()
		' Back from map 1 wraps to map 16, where the test expects a star at tile 50 and none at
		' 35.
		editor.btnBack.PerformClick()
		Assert.Equal("16", editor.lblMap.Text)
		Assert.Same(editor.picStar.Image, Tile(50).Image)
		Assert.Null(Tile(35).Image)
		editor.btnBack.PerformClick()
		editor.btnNext.PerformClick()
		Assert.Equal("16", editor.lblMap.Text)
		editor.btnNext.PerformClick()
		Assert.Equal("1", editor.lblMap.Text)
		Assert.Same(editor.picStar.Image, Tile(35).Image)
	End Sub

	<Fact>
	Public Sub DrawActorsLaysActorsOverTheMap()
		Connect()
		Assert.Same(editor.picPango.Image, Tile(93).Image)
		For Each bee In {20, 23, 33, 173, 176, 186}
			Assert.Same(editor.picBee.Image, Tile(bee).Image)
		Next
		' Unchecking redraws the map without actors, so tile 20 shows the block stored under a
		' bee.
		editor.chkDrawActors.Checked = False
		Assert.Null(Tile(93).Image)
		Assert.Same(editor.picBlock.Image, Tile(20).Image)
	End Sub

	<Fact>
	Public Sub SelectedItemsPaintWithEachButton()
		Connect()
		' A left click on a palette item picks it for the left button, and a right click picks it
		' for the right button. The next two clicks paint a star and a block.
		Click("picStar_MouseClick", editor.picStar, MouseButtons.Left)
		Click("picBlock_MouseClick", editor.picBlock, MouseButtons.Right)
		Click("picClick", Tile(0), MouseButtons.Left)
		Click("picClick", Tile(2), MouseButtons.Right)
		Assert.True(editor.btnWrite.Enabled)
		Click("picEmpty_MouseClick", editor.picEmpty, MouseButtons.Left)
		Click("picClick", Tile(18), MouseButtons.Left)
		'Leaving the map and coming back draws it again from the stored bytes
		editor.btnNext.PerformClick()
		editor.btnBack.PerformClick()
		Assert.Same(editor.picStar.Image, Tile(0).Image)
		Assert.Same(editor.picBlock.Image, Tile(2).Image)
		Assert.Null(Tile(18).Image)
	End Sub

	<Fact>
	Public Sub SaveWritesThePaintedByteBack()
		Dim expected = File.ReadAllBytes(exe)
		Connect()
		' Moves to map 2, so the byte for tile 44 is at MapStart + 187 + 44.
		editor.btnNext.PerformClick()
		Click("picStar_MouseClick", editor.picStar, MouseButtons.Left)
		Click("picClick", Tile(44), MouseButtons.Left)
		'A refused file leaves Save writing to the file connected before it
		Answer("Yes")
		PickRefused(editor.btnConnect, Truncated(expected))
		editor.btnWrite.PerformClick()
		expected(MapStart + 187 + 44) = 3
		Assert.Equal(expected, File.ReadAllBytes(exe))
		Assert.False(editor.btnWrite.Enabled)
	End Sub

	<Fact>
	Public Sub LaunchRunsPangoBatOrSaysNeitherIsFound()
		Connect()
		File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs", "pango.bat"), Path.Combine(dir, "pango.bat"))
		editor.btnLaunch.PerformClick()
		Dim waited = Stopwatch.StartNew()
		' Polls every 50 ms, for up to five seconds, until launch.log appears. The test takes that
		' file as its sign that pango.bat ran.
		While Not File.Exists(Path.Combine(dir, "launch.log")) And waited.ElapsedMilliseconds < 5000
			Threading.Thread.Sleep(50)
		End While
		Assert.True(File.Exists(Path.Combine(dir, "launch.log")))

		File.Delete(Path.Combine(dir, "pango.bat"))
		Answer("OK")
		editor.btnLaunch.PerformClick()
		Assert.Equal("Error - File Not Found", dialog.Text)
	End Sub

	<Fact>
	Public Sub DefaultRestoresTheMapOnlyWhenConfirmed()
		Dim bytes = File.ReadAllBytes(exe)
		For i = 0 To 186
			' Fills map 2 with 7s so that every tile differs from the defaults.
			bytes(MapStart + 187 + i) = 7
		Next
		File.WriteAllBytes(exe, bytes)
		Connect()
		editor.btnNext.PerformClick()
		Answer("No")
		editor.btnDefault.PerformClick()
		Assert.Equal(Color.Red, Tile(18).BackColor)

		Answer("Yes")
		editor.btnDefault.PerformClick()
		editor.btnWrite.PerformClick()
		bytes = File.ReadAllBytes(exe)
		For i = 0 To 186
			' Row 1 of _DEFAULTS is map 2, since its rows are indexed map - 1.
			Assert.Equal(DefaultArrayVar._DEFAULTS(1, i), bytes(MapStart + 187 + i))
		Next
	End Sub

	<Fact>
	Public Sub SaveMapWritesTheMapAsDigits()
		Dim bytes = File.ReadAllBytes(exe)
		Connect()
		editor.btnNext.PerformClick()
		Answer("Save", Path.Combine(dir, "map.pmf"))
		Answer("OK")	'CreatePrompt asks before a new file is made
		editor.btnSave.PerformClick()
		' String.Concat writes each byte's decimal value with no separator, so bytes 0, 1, 3 give
		' "013".
		Assert.Equal(String.Concat(bytes.Skip(MapStart + 187).Take(187)), File.ReadAllText(Path.Combine(dir, "map.pmf")))
	End Sub

	<Fact>
	Public Sub LoadMapReadsDigitsAndStopsAtOtherCharacters()
		Dim map = Path.Combine(dir, "map.pmf")
		' 188 digits: tile 0 gets 1, tile 1 gets 3, tiles 2 to 186 get 2 and show red, and the
		' last digit falls one past the map.
		File.WriteAllText(map, "13" & New String("2"c, 185) & "3")
		Connect()
		Answer("Open", map)
		editor.btnLoadMap.PerformClick()
		Assert.Same(editor.picBlock.Image, Tile(0).Image)
		Assert.Same(editor.picStar.Image, Tile(1).Image)
		Assert.Equal(Color.Red, Tile(186).BackColor)
		Assert.True(editor.btnWrite.Enabled)
		'Digits past the map's 187 tiles leave the next map as it was
		editor.btnNext.PerformClick()
		Assert.Null(Tile(0).Image)
		editor.btnBack.PerformClick()

		' Loading stops at 'x' with an error, but the digits before it are already applied. Tiles
		' 0 and 1 become 3 and 1, and tile 2 keeps the 2 from the last load.
		File.WriteAllText(map, "31x0")
		PickRefused(editor.btnLoadMap, map)
		editor.btnNext.PerformClick()
		editor.btnBack.PerformClick()
		Assert.Same(editor.picStar.Image, Tile(0).Image)
		Assert.Same(editor.picBlock.Image, Tile(1).Image)
		Assert.Equal(Color.Red, Tile(2).BackColor)
	End Sub

	<Fact>
	Public Sub ExpertModeSetsAStoredValue()
		Dim bytes = File.ReadAllBytes(exe)
		bytes(MapStart + 45) = 3
		File.WriteAllBytes(exe, bytes)
		Connect()
		editor.chkExpert.Checked = True
		Assert.True(editor.lblCoord.Visible And editor.tbXpertInput.Visible And editor.btnXpertSet.Visible)
		Click("picClick", Tile(45), MouseButtons.Left)
		' 45 = 2 * 17 + 11, so the tile is at column 11, row 2.
		Assert.Equal("45 (11x2)", editor.lblCoord.Text)
		Assert.Equal("3", editor.tbXpertInput.Text)

		editor.tbXpertInput.Text = "200"
		editor.btnXpertSet.PerformClick()
		Assert.Equal(Color.Red, Tile(45).BackColor)
		' Text that is not a number is refused, and the box reverts to the stored 200.
		editor.tbXpertInput.Text = "abc"
		editor.btnXpertSet.PerformClick()
		Assert.Equal("200", editor.tbXpertInput.Text)
		editor.tbXpertInput.Text = "100"
		' Enter in the box sets the value just as the button does. It is invoked by reflection to
		' send the key.
		GetType(Form1).GetMethod("tbXpertInput_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(editor, {editor.tbXpertInput, New KeyPressEventArgs(ChrW(Keys.Return))})
		editor.tbXpertInput.Text = "300"
		' 300 does not fit in a byte. The test expects it refused, with the box showing the stored
		' 100.
		editor.btnXpertSet.PerformClick()
		Assert.Equal("100", editor.tbXpertInput.Text)
	End Sub

	<Fact>
	Public Sub AboutShowsTheVersion()
		' The About dialog's button reads "OK!". After the click, the test expects the dialog to
		' be hidden.
		Answer("OK!")
		editor.btnAbout.PerformClick()
		Assert.Equal("v1.00" & vbCrLf & "4/14/10", CType(dialog, frmAbout).lblVersion.Text)
		Assert.False(dialog.Visible)
	End Sub

	<Fact>
	Public Sub ExitAsksOnlyWithUnsavedChanges()
		Connect()
		Click("picStar_MouseClick", editor.picStar, MouseButtons.Left)
		Click("picClick", Tile(0), MouseButtons.Left)
		Answer("No")
		editor.btnExit.PerformClick()
		Assert.False(editor.IsDisposed)
		Answer("Yes")
		editor.btnExit.PerformClick()
		Assert.True(editor.IsDisposed)

		' A fresh editor that never connected has no unsaved changes. The queued Yes finds no
		' prompt, so dialog stays Nothing.
		Dim saved As New Form1
		saved.Show()
		Answer("Yes")
		saved.btnExit.PerformClick()
		Assert.Null(dialog)
		Assert.True(saved.IsDisposed)
	End Sub

End Class
