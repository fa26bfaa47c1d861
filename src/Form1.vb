Imports System.IO

Public Class Form1

	'CONSTANTS
	Const _BLANK = 0
	Const _BLOCK = 1
	Const _STAR = 3
	Friend Const _VERSION As Long = 1

	'DECLARATIONS
	Private aryPicBox(187) As Label	'Represents the array of picBoxes which are loaded dynamically
	Private buffer() As Byte		'Represents the array of bytes loaded directly from pango.exe
	Private intMap As Integer = 1	'Represents the map currently being viewed or edited
	Private FormReady As Boolean = False	'Represents whether or not VB has loaded the form controls
	Private Unsaved As Boolean = False		'Represents whether or not current changes have been made but not saved
	Private ExpertMode As Boolean = False	'Represents whether or not expert mode is turned on
	Private ExpertPrev As Integer = 0		'Represents the last clicked value of expert mode
	''' <summary>
	''' -99 means no tile is marked; callers check for &gt;= 0 before using it as an index.
	''' </summary>
	Private ExpertCur As Integer = -99		'Represents the current mouse location of expert mode
	Private Connected As Boolean = False	'Represents whether or not pango.exe is selected from OpenFileDialog
	Private SelectedMouseButton As LeftRight	'Represents the values currently selected in the "select item" box
	Private strFileName As String = ""	'Represents the full path of pango.exe (INCLUDES FILENAME)

	'on form load, instantiate array of controls and place on page correctly
	' also set form and control size and positioning to exactly fit around instantiated controls
	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim i As Integer, j As Integer, k As Integer

		SelectedMouseButton.left = _BLANK
		SelectedMouseButton.right = _BLANK
		i = 0
		' i equals j * 17 + k, so labels are numbered row by row from the top-left tile, matching
		' the byte order of a map in buffer.
		For j = 0 To 10
			For k = 0 To 16
				'Instantiate
				aryPicBox(i) = New Label
				With aryPicBox(i)
					' picClick finds the clicked tile from this zero-padded index, so the name
					' must stay "picBlock" plus exactly three digits.
					.Name = "picBlock" & i.ToString.PadLeft(3, "0")
					.Left = 10 + (k * 32)
					.Top = 10 + (j * 32)
					.Width = 32
					.Height = 32
					.Visible = True
					.BackColor = Color.Black
				End With

				'Add to form
				Me.Controls.Add(aryPicBox(i))

				'Add MouseClick subroutines
				AddHandler aryPicBox(i).MouseClick, AddressOf picClick

				i += 1
			Next
		Next

		'Make sure things are the EXACT size we want them to be
		'Height+--------------------------------
		' Compensate for the title bar above the form
		Me.Height = Me.Height + SystemInformation.CaptionHeight
		' Compensate for the top and bottom borders of the form
		Me.Height = Me.Height + (SystemInformation.FrameBorderSize.Height * 2)
		'Width+-----------------------------------
		' Compensate for the side borders of the form
		Me.Width = Me.Width + (SystemInformation.FrameBorderSize.Width * 2) + grpCurrent.Width + 10

		'Comment these last two lines to run in the VB IDE easier
		Me.MaximumSize = Me.Size
		' Setting the minimum and maximum to the computed size keeps the form from being resized.
		Me.MinimumSize = Me.Size

		'now that we know the true max height and width, we can position the other controls better
		btnBack.Top = aryPicBox(186).Top + aryPicBox(186).Height + 10 '<- add spacing
		btnNext.Top = btnBack.Top
		lblMap.Top = btnBack.Top
		chkDrawActors.Top = btnBack.Top
		btnSave.Top = btnBack.Top
		btnLoadMap.Top = btnBack.Top
		btnDefault.Top = btnBack.Top
		lblCoord.Top = btnBack.Top
		' This centres the shorter text box on the button row, e.g. (23 - 20) / 2 = 1.5 pixels
		' down.
		tbXpertInput.Top = btnBack.Top + ((btnBack.Height - tbXpertInput.Height) / 2)
		btnXpertSet.Top = btnBack.Top

		' Tile 16 ends the first row, so the side panels start 10 pixels to its right.
		grpCurrent.Left = aryPicBox(16).Left + aryPicBox(16).Width + 10
		grpSelect.Left = aryPicBox(16).Left + aryPicBox(16).Width + 10

		btnWrite.Left = ((grpCurrent.Width / 2) - (btnWrite.Width / 2)) + grpCurrent.Left
		btnConnect.Left = btnWrite.Left
		btnLaunch.Left = btnWrite.Left
		btnAbout.Left = btnWrite.Left
		btnExit.Left = btnWrite.Left
		chkExpert.Left = btnWrite.Left

		' The gap between btnSave and btnLoadMap is reused as the spacing for the expert controls.
		tbXpertInput.Left = lblCoord.Left + lblCoord.Width + (btnLoadMap.Left - (btnSave.Left + btnSave.Width))
		btnXpertSet.Left = tbXpertInput.Left + tbXpertInput.Width + (btnLoadMap.Left - (btnSave.Left + btnSave.Width))

		'Set FormReady to true so program may continue
		FormReady = True
	End Sub

	'Read the contents of file_name into buffer
	Private Function ReadFile(ByVal file_name As String) As Boolean
		Dim fs As FileStream

		'Ensure values are valid
		If String.IsNullOrEmpty(file_name) Then Return False

		'Open file stream
		Try
			fs = New FileStream(file_name, FileMode.Open)
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		' The 16 maps end at byte 24059 + 187 * 16, so a shorter file cannot be drawn or edited.
		If fs.Length < 24059 + 187 * 16 Then
			fs.Close()
			MessageBox.Show("Error - File too short to hold the maps: " & file_name, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End If

		' buffer holds the whole file, so WriteFile rewrites all of pango.exe from it, not just
		' the map bytes.
		ReDim buffer(fs.Length - 1)
		fs.Read(buffer, 0, buffer.Length)
		fs.Close()

		Return True
	End Function

	'Write to file_name with the contents of buffer (as opposed to writing over the entire file)
	Private Function WriteFile(ByVal file_name As String) As Boolean
		Dim fs As FileStream

		'Delete file if existant
		If File.Exists(file_name) Then
			Try
				File.Delete(file_name)
			Catch ex As Exception
				MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End Try
		Else
			MessageBox.Show("Error - File not found: " & file_name, "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Function
		End If

		'Open file stream
		Try
			fs = New FileStream(file_name, FileMode.Create)
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		fs.Position = 0
		fs.Write(buffer, 0, buffer.Length)
		fs.Close()

		' Unsaved is cleared only after the whole buffer has been written.
		Unsaved = False
		btnWrite.Enabled = False
	End Function

	'DrawMap takes the current value from buffer, and places it in
	' pictureboxes, displaying the current map to the user correctly
	Private Sub DrawMap(ByVal map As Integer)
		Dim i As Integer, j As Integer
		lblMap.Text = map.ToString

		'Write the correct values of the map layout from buffer, as gathered from pango.exe
		' (the map data starts at byte 24059 of the file)
		i = 0
		' Each map is 187 bytes (17 columns by 11 rows), stored back to back from offset 24059, so
		' map 3 spans bytes 24433 to 24619.
		For j = 24059 + 187 * (map - 1) To (24059 + 187 * (map - 1)) + 186
			' The labels are reused for every map, so colour and image are reset before each tile
			' is drawn.
			aryPicBox(i).BackColor = Color.Black
			aryPicBox(i).Image = Nothing
			' A value other than 0, 1 or 3 gets no image and a red background; the byte itself is
			' left as it is.
			Select Case buffer(j)
				Case _BLANK
				Case _BLOCK
					aryPicBox(i).Image = picBlock.Image
				Case _STAR
					aryPicBox(i).Image = picStar.Image
				Case Else
					aryPicBox(i).BackColor = Color.Red
			End Select
			i += 1
		Next
		DoDrawActors()
	End Sub

	'drawmap -- 1 page back
	Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
		intMap -= 1
		' Map numbers wrap around from 1 to 16 in both directions.
		If intMap < 1 Then intMap = 16
		DrawMap(intMap)
	End Sub

	'drawmap -- +1 page
	Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
		intMap += 1
		If intMap > 16 Then intMap = 1
		DrawMap(intMap)
	End Sub

	'ADDITIONALLY: NOT a button - -  a subroutine which gets linked to the click event of all the
	' dynamically allocated pictureboxes
	Private Sub picClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		Dim str As String
		Dim intPB As Integer

		' buffer is Nothing until a file has been read, so clicks are ignored until then.
		If Not Connected Then Exit Sub
		If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Right Then
			str = sender.name.ToString
			Try
				'This line of code SHOULD take the name of the picBlock clicked
				' i.e. picBlock045
				' .Substring then chops this down to the three digit value, 045
				' Convert.ToInt32 then "casts" the value into an integer, and into intPB
				str = str.Substring(str.Length - 3, 3)
				' This depends on the three-digit suffix given to each label name in Form1_Load,
				' so renaming those labels breaks the lookup.
				intPB = Convert.ToInt32(str)
			Catch ex As Exception
				MessageBox.Show("Error determining which box was clicked", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Exit Sub
			End Try

			' The mode is read from chkExpert.Checked, not from ExpertMode.
			If chkExpert.Checked Then
				' - EXPERT: select certain square to display location
				aryPicBox(ExpertPrev).BorderStyle = BorderStyle.None
				aryPicBox(intPB).BorderStyle = BorderStyle.Fixed3D
				ExpertPrev = intPB
				' Index i is column i Mod 17 and row i \ 17, so tile 45 shows as "45 (11x2)".
				lblCoord.Text = intPB & " (" & (intPB Mod 17) & "x" & Math.Floor(intPB / 17) & ")"
				' This shows the raw stored byte of the clicked tile so it can be edited directly.
				tbXpertInput.Text = buffer(intPB + 24059 + (187 * (intMap - 1)))
				tbXpertInput.SelectAll()
				tbXpertInput.Focus()
			Else
				'OR EDIT THE PICTERBOX NORMALLY

				If e.Button = Windows.Forms.MouseButtons.Left Then
					aryPicBox(intPB).Image = picLeft.Image
					aryPicBox(intPB).BackColor = Color.Black
					buffer(intPB + 24059 + (187 * (intMap - 1))) = SelectedMouseButton.left
					' Actors are redrawn after painting so a painted tile under an actor still
					' shows the actor.
					DoDrawActors()
					DoUnsaved()
				ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
					aryPicBox(intPB).Image = picRight.Image
					aryPicBox(intPB).BackColor = Color.Black
					buffer(intPB + 24059 + (187 * (intMap - 1))) = SelectedMouseButton.right
					DoDrawActors()
					DoUnsaved()
				End If
			End If
		End If
	End Sub

	'redraw map when checked.. if not already checked since form_load
	Private Sub chkDrawActors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDrawActors.CheckedChanged
		' Setting Checked in InitializeComponent raises this event before the labels or buffer
		' exist; FormReady holds off drawing until Form1_Load has finished.
		If FormReady Then DrawMap(intMap)
	End Sub

	'set default drawing tile - red block (regular)
	Private Sub picBlock_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBlock.MouseClick
		If e.Button = Windows.Forms.MouseButtons.Left Then
			SelectedMouseButton.left = _BLOCK
			picLeft.Image = picBlock.Image
		ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
			SelectedMouseButton.right = _BLOCK
			picRight.Image = picBlock.Image
		End If
	End Sub

	'set default drawing tile - empty square (regular)
	Private Sub picEmpty_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEmpty.MouseClick
		If e.Button = Windows.Forms.MouseButtons.Left Then
			SelectedMouseButton.left = _BLANK
			picLeft.Image = Nothing
		ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
			SelectedMouseButton.right = _BLANK
			picRight.Image = Nothing
		End If
	End Sub

	'set default drawing tile - star
	Private Sub picStar_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStar.MouseClick
		If e.Button = Windows.Forms.MouseButtons.Left Then
			SelectedMouseButton.left = _STAR
			picLeft.Image = picStar.Image
		ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
			SelectedMouseButton.right = _STAR
			picRight.Image = picStar.Image
		End If
	End Sub

	'SaveButton (Top) -- writes the buffer back to pango.exe
	Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
		WriteFile(strFileName)
	End Sub

	'Display about page
	Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
		frmAbout.ShowDialog()
	End Sub

	'Exit button
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		'Confirm exit
		If Unsaved Then
			If MessageBox.Show("Warning: Your changes have not been saved. Would you like to exit?", "Changes Not Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
			' Confirmed here, so Form1_FormClosing does not ask a second time.
			Unsaved = False
		End If
		Me.Close()
	End Sub

	'Launch pango.bat
	Private Sub btnLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaunch.Click
		Dim path As String
		Dim default_path As String

		'Confirm continue
		If Unsaved Then
			If MessageBox.Show("Warning: Your changes have not been saved. Would you like to continue?", "Changes Not Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
		End If

		'Try to open pango.bat from the directory of pango.exe, if it exists
		If Not String.IsNullOrEmpty(strFileName) Then
			' pango.bat is looked for beside pango.exe first, then in the editor's own folder.
			path = IO.Path.GetDirectoryName(strFileName)
			If Not path.EndsWith("\") Then path = path & "\"
			path = path & "pango.bat"

			If File.Exists(path) Then
				Process.Start(path)
				Exit Sub
			End If
		End If

		'We failed to open pango.bat from the location of pango.exe
		' Try to open from the startup path of the system
		default_path = Application.StartupPath
		If Not default_path.EndsWith("\") Then default_path = default_path & "\"
		default_path = default_path & "pango.bat"

		'Ensure values path and default_path are initialized
		If String.IsNullOrEmpty(path) Then path = ""

		If File.Exists(default_path) Then
			Process.Start(default_path)
		Else
			MessageBox.Show("Neither file found:" & vbNewLine & path & vbNewLine & default_path, "Error - File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
	End Sub

	'Connect to pango.exe (OpenFileDialog)
	Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
		If Unsaved Then
			If MessageBox.Show("Warning: Your changes have not been saved. Would you like to continue?", "Changes Not Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
		End If
		OpenFileDialog1.FileName = ""
		If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK And Not String.IsNullOrEmpty(OpenFileDialog1.FileName) Then
			If ReadFile(OpenFileDialog1.FileName) Then
				strFileName = OpenFileDialog1.FileName
				intMap = 1
				Call DrawMap(intMap)
				Connected = True
				btnNext.Enabled = True
				btnBack.Enabled = True
				btnDefault.Enabled = True
				chkDrawActors.Enabled = True
				btnWrite.Enabled = False
				Unsaved = False
				btnSave.Enabled = True
				btnLoadMap.Enabled = True
				tbXpertInput.Text = ""
			End If
		End If
		' Borders are cleared even when the dialog is cancelled or the read fails.
		aryPicBox(ExpertPrev).BorderStyle = BorderStyle.None
		If ExpertCur >= 0 Then
			aryPicBox(ExpertCur).BorderStyle = BorderStyle.None
			ExpertCur = -99
		End If
	End Sub

	'Draw the original map/static variables
	Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
		Dim i As Integer

		If MessageBox.Show("Are you sure you would like to load the default map?", "Load Default Map?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

		For i = 0 To 186
			' The default table is indexed by zero-based map number, hence intMap - 1.
			buffer(i + 24059 + (187 * (intMap - 1))) = DefaultArrayVar._DEFAULTS(intMap - 1, i)
		Next
		DoUnsaved()
		DrawMap(intMap)
	End Sub

	'Save map to file
	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		Dim sw As StreamWriter
		Dim i As Integer

		diagSaveMap.FileName = ""
		If diagSaveMap.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

		Try
			sw = File.CreateText(diagSaveMap.FileName)
			For i = 0 To 186
				' Each tile is written as its decimal number with no separator, in row order from
				' the top-left tile.
				sw.Write(CInt(buffer(i + 24059 + (187 * (intMap - 1)))))
			Next
			sw.Close()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	'Load map from file
	Private Sub btnLoadMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadMap.Click
		Dim sr As System.IO.StreamReader = Nothing
		Dim i As Integer
		Dim c As String
		Dim intC As Integer

		diagOpenMap.FileName = ""
		If diagOpenMap.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

		'Things to note:
		' - The file is simply a text file with 187 digits and 187 digits only
		'   in it in order
		' - This is rough and horribly scalable as we go beyond the Integer limit
		Try
			i = 0
			sr = File.OpenText(diagOpenMap.FileName)
			' Reading stops after the map's 187 tiles, so later characters never reach the next map.
			While Not sr.EndOfStream And i < 187
				' Each character is converted on its own as one tile, so only the digits 0 to 9
				' load; any other character throws, the error is shown and tiles read before it
				' stay written and are drawn.
				c = ChrW(sr.Read())
				intC = Convert.ToInt32(c)
				buffer(i + 24059 + (187 * (intMap - 1))) = Convert.ToByte(intC)
				i += 1
			End While
			sr.Close()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			If sr IsNot Nothing Then sr.Close()
			If i = 0 Then Exit Sub
		End Try

		DoUnsaved()
		DrawMap(intMap)
	End Sub

	'Toggle expert mode
	Private Sub chkExpert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpert.CheckedChanged
		If chkExpert.Checked Then
			'Expert mode = on
			ExpertMode = True
			lblCoord.Visible = True
			tbXpertInput.Visible = True
			btnXpertSet.Visible = True
		Else
			'Expert mode = off
			ExpertMode = False
			aryPicBox(ExpertPrev).BorderStyle = BorderStyle.None
			If ExpertCur >= 0 Then
				aryPicBox(ExpertCur).BorderStyle = BorderStyle.None
				ExpertCur = -99
			End If
			lblCoord.Visible = False
			tbXpertInput.Visible = False
			btnXpertSet.Visible = False
		End If
	End Sub

	'Set a value in xpert mode
	Private Sub btnXpertSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXpertSet.Click
		Dim intInput As Integer

		'Ensure Pango
		If Not Connected Then Exit Sub
		'Ensure entry
		If Not IsInt(tbXpertInput.Text) Then
			ResetXpertInput()
			Exit Sub
		End If
		intInput = Convert.ToInt32(tbXpertInput.Text)
		'Ensure right value
		If intInput < 0 Or intInput > 255 Then
			ResetXpertInput()
			Exit Sub
		End If
		'Finally, set value in buffer and update map, window
		buffer(ExpertPrev + 24059 + (187 * (intMap - 1))) = intInput
		DrawMap(intMap)
		DoUnsaved()
		tbXpertInput.SelectAll()
		tbXpertInput.Focus()
	End Sub

	'Determines whether or not passed value is a legal integer
	Private Function IsInt(ByVal strInput As String) As Boolean
		Try
			Convert.ToInt32(strInput)
		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function

	Private Sub ResetXpertInput()
		tbXpertInput.Text = buffer(ExpertPrev + 24059 + (187 * (intMap - 1)))
		tbXpertInput.SelectAll()
		tbXpertInput.Focus()
	End Sub

	'Press "Enter" to "click" the "Set" button
	Private Sub tbXpertInput_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbXpertInput.KeyPress
		If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
			btnXpertSet.PerformClick()
			' Marking the key handled keeps the Enter character out of the text box.
			e.Handled = True
		End If
	End Sub

	'This sub simply checks if draw actors is currently TRUE and modifies picBoxes if necessary
	Private Sub DoDrawActors()
		If chkDrawActors.Checked = True Then
			' Images are laid over fixed tiles only and buffer is not changed. Tile 93 is 8x5; the
			' bees sit at 3x1, 6x1, 16x1, 3x10, 6x10 and 16x10.
			aryPicBox(93).Image = picPango.Image
			aryPicBox(20).Image = picBee.Image
			aryPicBox(23).Image = picBee.Image
			aryPicBox(33).Image = picBee.Image
			aryPicBox(173).Image = picBee.Image
			aryPicBox(176).Image = picBee.Image
			aryPicBox(186).Image = picBee.Image
		End If
	End Sub

	'This sub simply enables changes whenever a change is made
	Private Sub DoUnsaved()
		Unsaved = True
		btnWrite.Enabled = True
	End Sub

	'System.event macro that triggers right before vb closes the program
	Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		'Confirm exit
		If Unsaved Then
			If MessageBox.Show("Warning: Your changes have not been saved. Would you like to exit?", "Changes Not Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> DialogResult.Yes Then
				e.Cancel = True
			End If
		End If
	End Sub

End Class
