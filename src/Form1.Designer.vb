<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.btnBack = New System.Windows.Forms.Button
		Me.btnNext = New System.Windows.Forms.Button
		Me.lblMap = New System.Windows.Forms.Label
		Me.chkDrawActors = New System.Windows.Forms.CheckBox
		Me.picEmpty = New System.Windows.Forms.PictureBox
		Me.grpSelect = New System.Windows.Forms.GroupBox
		Me.picBlock = New System.Windows.Forms.PictureBox
		Me.picStar = New System.Windows.Forms.PictureBox
		Me.grpCurrent = New System.Windows.Forms.GroupBox
		Me.picRight = New System.Windows.Forms.PictureBox
		Me.picLeft = New System.Windows.Forms.PictureBox
		Me.btnWrite = New System.Windows.Forms.Button
		Me.btnLaunch = New System.Windows.Forms.Button
		Me.btnDefault = New System.Windows.Forms.Button
		Me.btnAbout = New System.Windows.Forms.Button
		Me.btnExit = New System.Windows.Forms.Button
		Me.btnConnect = New System.Windows.Forms.Button
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.btnSave = New System.Windows.Forms.Button
		Me.diagSaveMap = New System.Windows.Forms.SaveFileDialog
		Me.btnLoadMap = New System.Windows.Forms.Button
		Me.diagOpenMap = New System.Windows.Forms.OpenFileDialog
		Me.chkExpert = New System.Windows.Forms.CheckBox
		Me.lblCoord = New System.Windows.Forms.Label
		Me.tbXpertInput = New System.Windows.Forms.TextBox
		Me.btnXpertSet = New System.Windows.Forms.Button
		Me.picBee = New System.Windows.Forms.PictureBox
		Me.picPango = New System.Windows.Forms.PictureBox
		CType(Me.picEmpty, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpSelect.SuspendLayout()
		CType(Me.picBlock, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picStar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpCurrent.SuspendLayout()
		CType(Me.picRight, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picLeft, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picBee, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picPango, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnBack
		'
		Me.btnBack.Enabled = False
		Me.btnBack.Location = New System.Drawing.Point(10, 343)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.Size = New System.Drawing.Size(52, 23)
		Me.btnBack.TabIndex = 5
		Me.btnBack.Text = "<-- &Prev"
		Me.btnBack.UseVisualStyleBackColor = True
		'
		'btnNext
		'
		Me.btnNext.Enabled = False
		Me.btnNext.Location = New System.Drawing.Point(95, 343)
		Me.btnNext.Name = "btnNext"
		Me.btnNext.Size = New System.Drawing.Size(52, 23)
		Me.btnNext.TabIndex = 7
		Me.btnNext.Text = "&Next -->"
		Me.btnNext.UseVisualStyleBackColor = True
		'
		'lblMap
		'
		Me.lblMap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblMap.Location = New System.Drawing.Point(68, 343)
		Me.lblMap.Name = "lblMap"
		Me.lblMap.Size = New System.Drawing.Size(21, 23)
		Me.lblMap.TabIndex = 6
		Me.lblMap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkDrawActors
		'
		Me.chkDrawActors.Checked = True
		Me.chkDrawActors.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDrawActors.Enabled = False
		Me.chkDrawActors.Location = New System.Drawing.Point(153, 343)
		Me.chkDrawActors.Name = "chkDrawActors"
		Me.chkDrawActors.Size = New System.Drawing.Size(87, 23)
		Me.chkDrawActors.TabIndex = 8
		Me.chkDrawActors.Text = "&Draw Actors"
		Me.chkDrawActors.UseVisualStyleBackColor = True
		'
		'picEmpty
		'
		Me.picEmpty.BackColor = System.Drawing.Color.Black
		Me.picEmpty.ErrorImage = Nothing
		Me.picEmpty.InitialImage = Nothing
		Me.picEmpty.Location = New System.Drawing.Point(58, 19)
		Me.picEmpty.Name = "picEmpty"
		Me.picEmpty.Size = New System.Drawing.Size(32, 32)
		Me.picEmpty.TabIndex = 8
		Me.picEmpty.TabStop = False
		'
		'grpSelect
		'
		Me.grpSelect.Controls.Add(Me.picBlock)
		Me.grpSelect.Controls.Add(Me.picStar)
		Me.grpSelect.Controls.Add(Me.picEmpty)
		Me.grpSelect.Location = New System.Drawing.Point(433, 10)
		Me.grpSelect.Name = "grpSelect"
		Me.grpSelect.Size = New System.Drawing.Size(111, 100)
		Me.grpSelect.TabIndex = 16
		Me.grpSelect.TabStop = False
		Me.grpSelect.Text = "Select Item"
		'
		'picBlock
		'
		Me.picBlock.ErrorImage = Nothing
		Me.picBlock.Image = My.Resources.Resources.block
		Me.picBlock.InitialImage = Nothing
		Me.picBlock.Location = New System.Drawing.Point(20, 19)
		Me.picBlock.Name = "picBlock"
		Me.picBlock.Size = New System.Drawing.Size(32, 32)
		Me.picBlock.TabIndex = 0
		Me.picBlock.TabStop = False
		'
		'picStar
		'
		Me.picStar.Image = My.Resources.Resources.block_star
		Me.picStar.InitialImage = Nothing
		Me.picStar.Location = New System.Drawing.Point(39, 57)
		Me.picStar.Name = "picStar"
		Me.picStar.Size = New System.Drawing.Size(32, 32)
		Me.picStar.TabIndex = 1
		Me.picStar.TabStop = False
		'
		'grpCurrent
		'
		Me.grpCurrent.Controls.Add(Me.picRight)
		Me.grpCurrent.Controls.Add(Me.picLeft)
		Me.grpCurrent.Location = New System.Drawing.Point(433, 116)
		Me.grpCurrent.Name = "grpCurrent"
		Me.grpCurrent.Size = New System.Drawing.Size(111, 60)
		Me.grpCurrent.TabIndex = 17
		Me.grpCurrent.TabStop = False
		Me.grpCurrent.Text = "Currently Selected"
		'
		'picRight
		'
		Me.picRight.BackColor = System.Drawing.Color.Black
		Me.picRight.ErrorImage = Nothing
		Me.picRight.InitialImage = Nothing
		Me.picRight.Location = New System.Drawing.Point(58, 19)
		Me.picRight.Name = "picRight"
		Me.picRight.Size = New System.Drawing.Size(32, 32)
		Me.picRight.TabIndex = 12
		Me.picRight.TabStop = False
		'
		'picLeft
		'
		Me.picLeft.BackColor = System.Drawing.Color.Black
		Me.picLeft.ErrorImage = Nothing
		Me.picLeft.InitialImage = Nothing
		Me.picLeft.Location = New System.Drawing.Point(20, 19)
		Me.picLeft.Name = "picLeft"
		Me.picLeft.Size = New System.Drawing.Size(32, 32)
		Me.picLeft.TabIndex = 11
		Me.picLeft.TabStop = False
		'
		'btnWrite
		'
		Me.btnWrite.Enabled = False
		Me.btnWrite.Location = New System.Drawing.Point(453, 211)
		Me.btnWrite.Name = "btnWrite"
		Me.btnWrite.Size = New System.Drawing.Size(75, 23)
		Me.btnWrite.TabIndex = 1
		Me.btnWrite.Text = "&Save"
		Me.btnWrite.UseVisualStyleBackColor = True
		'
		'btnLaunch
		'
		Me.btnLaunch.Location = New System.Drawing.Point(453, 240)
		Me.btnLaunch.Name = "btnLaunch"
		Me.btnLaunch.Size = New System.Drawing.Size(75, 23)
		Me.btnLaunch.TabIndex = 2
		Me.btnLaunch.Text = "&Launch"
		Me.btnLaunch.UseVisualStyleBackColor = True
		'
		'btnDefault
		'
		Me.btnDefault.Enabled = False
		Me.btnDefault.Location = New System.Drawing.Point(408, 343)
		Me.btnDefault.Name = "btnDefault"
		Me.btnDefault.Size = New System.Drawing.Size(75, 23)
		Me.btnDefault.TabIndex = 12
		Me.btnDefault.Text = "De&fault"
		Me.btnDefault.UseVisualStyleBackColor = True
		'
		'btnAbout
		'
		Me.btnAbout.Location = New System.Drawing.Point(453, 269)
		Me.btnAbout.Name = "btnAbout"
		Me.btnAbout.Size = New System.Drawing.Size(75, 23)
		Me.btnAbout.TabIndex = 3
		Me.btnAbout.Text = "&About"
		Me.btnAbout.UseVisualStyleBackColor = True
		'
		'btnExit
		'
		Me.btnExit.Location = New System.Drawing.Point(453, 298)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(75, 23)
		Me.btnExit.TabIndex = 4
		Me.btnExit.Text = "E&xit"
		Me.btnExit.UseVisualStyleBackColor = True
		'
		'btnConnect
		'
		Me.btnConnect.Location = New System.Drawing.Point(453, 182)
		Me.btnConnect.Name = "btnConnect"
		Me.btnConnect.Size = New System.Drawing.Size(75, 23)
		Me.btnConnect.TabIndex = 0
		Me.btnConnect.Text = "&Connect"
		Me.btnConnect.UseVisualStyleBackColor = True
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.DefaultExt = "exe"
		Me.OpenFileDialog1.Filter = "Pango File (pango.exe)|pango.exe"
		Me.OpenFileDialog1.Title = "Select a Pango file to open"
		'
		'btnSave
		'
		Me.btnSave.Enabled = False
		Me.btnSave.Location = New System.Drawing.Point(246, 343)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(75, 23)
		Me.btnSave.TabIndex = 9
		Me.btnSave.Text = "Save &Map"
		Me.btnSave.UseVisualStyleBackColor = True
		'
		'diagSaveMap
		'
		Me.diagSaveMap.CreatePrompt = True
		Me.diagSaveMap.Filter = "Pango Map File (pmf)|*.pmf"
		Me.diagSaveMap.Title = "Save current map"
		'
		'btnLoadMap
		'
		Me.btnLoadMap.Enabled = False
		Me.btnLoadMap.Location = New System.Drawing.Point(327, 343)
		Me.btnLoadMap.Name = "btnLoadMap"
		Me.btnLoadMap.Size = New System.Drawing.Size(75, 23)
		Me.btnLoadMap.TabIndex = 10
		Me.btnLoadMap.Text = "&Load Map"
		Me.btnLoadMap.UseVisualStyleBackColor = True
		'
		'diagOpenMap
		'
		Me.diagOpenMap.DefaultExt = "pmf"
		Me.diagOpenMap.Filter = "Pango Map Files (pmf)|*.pmf"
		'
		'chkExpert
		'
		Me.chkExpert.Location = New System.Drawing.Point(453, 327)
		Me.chkExpert.Name = "chkExpert"
		Me.chkExpert.Size = New System.Drawing.Size(75, 23)
		Me.chkExpert.TabIndex = 13
		Me.chkExpert.Text = "XprtMode"
		Me.chkExpert.UseVisualStyleBackColor = True
		'
		'lblCoord
		'
		Me.lblCoord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCoord.Location = New System.Drawing.Point(491, 343)
		Me.lblCoord.Name = "lblCoord"
		Me.lblCoord.Size = New System.Drawing.Size(67, 23)
		Me.lblCoord.TabIndex = 14
		Me.lblCoord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblCoord.Visible = False
		'
		'tbXpertInput
		'
		Me.tbXpertInput.Location = New System.Drawing.Point(523, 345)
		Me.tbXpertInput.MaxLength = 3
		Me.tbXpertInput.Name = "tbXpertInput"
		Me.tbXpertInput.Size = New System.Drawing.Size(35, 20)
		Me.tbXpertInput.TabIndex = 15
		Me.tbXpertInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.tbXpertInput.Visible = False
		Me.tbXpertInput.WordWrap = False
		'
		'btnXpertSet
		'
		Me.btnXpertSet.Location = New System.Drawing.Point(395, 314)
		Me.btnXpertSet.Name = "btnXpertSet"
		Me.btnXpertSet.Size = New System.Drawing.Size(52, 23)
		Me.btnXpertSet.TabIndex = 11
		Me.btnXpertSet.Text = "Set"
		Me.btnXpertSet.UseVisualStyleBackColor = True
		Me.btnXpertSet.Visible = False
		'
		'picBee
		'
		Me.picBee.Image = My.Resources.Resources.bee
		Me.picBee.Location = New System.Drawing.Point(150, 12)
		Me.picBee.Name = "picBee"
		Me.picBee.Size = New System.Drawing.Size(40, 37)
		Me.picBee.TabIndex = 6
		Me.picBee.TabStop = False
		Me.picBee.Visible = False
		'
		'picPango
		'
		Me.picPango.Image = My.Resources.Resources.pango
		Me.picPango.Location = New System.Drawing.Point(104, 12)
		Me.picPango.Name = "picPango"
		Me.picPango.Size = New System.Drawing.Size(40, 37)
		Me.picPango.TabIndex = 2
		Me.picPango.TabStop = False
		Me.picPango.Visible = False
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(556, 378)
		Me.Controls.Add(Me.btnXpertSet)
		Me.Controls.Add(Me.tbXpertInput)
		Me.Controls.Add(Me.lblCoord)
		Me.Controls.Add(Me.chkExpert)
		Me.Controls.Add(Me.btnLoadMap)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.btnConnect)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnAbout)
		Me.Controls.Add(Me.btnDefault)
		Me.Controls.Add(Me.btnLaunch)
		Me.Controls.Add(Me.btnWrite)
		Me.Controls.Add(Me.grpCurrent)
		Me.Controls.Add(Me.grpSelect)
		Me.Controls.Add(Me.chkDrawActors)
		Me.Controls.Add(Me.picBee)
		Me.Controls.Add(Me.lblMap)
		Me.Controls.Add(Me.btnNext)
		Me.Controls.Add(Me.btnBack)
		Me.Controls.Add(Me.picPango)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "Form1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Pango Editor"
		CType(Me.picEmpty, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpSelect.ResumeLayout(False)
		CType(Me.picBlock, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picStar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpCurrent.ResumeLayout(False)
		CType(Me.picRight, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picLeft, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picBee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picPango, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents picBlock As System.Windows.Forms.PictureBox
	Friend WithEvents picStar As System.Windows.Forms.PictureBox
	Friend WithEvents picPango As System.Windows.Forms.PictureBox
	Friend WithEvents btnBack As System.Windows.Forms.Button
	Friend WithEvents btnNext As System.Windows.Forms.Button
	Friend WithEvents lblMap As System.Windows.Forms.Label
	Friend WithEvents picBee As System.Windows.Forms.PictureBox
	Friend WithEvents chkDrawActors As System.Windows.Forms.CheckBox
	Friend WithEvents picEmpty As System.Windows.Forms.PictureBox
	Friend WithEvents grpSelect As System.Windows.Forms.GroupBox
	Friend WithEvents grpCurrent As System.Windows.Forms.GroupBox
	Friend WithEvents picRight As System.Windows.Forms.PictureBox
	Friend WithEvents picLeft As System.Windows.Forms.PictureBox
	Friend WithEvents btnWrite As System.Windows.Forms.Button
	Friend WithEvents btnLaunch As System.Windows.Forms.Button
	Friend WithEvents btnDefault As System.Windows.Forms.Button
	Friend WithEvents btnAbout As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnConnect As System.Windows.Forms.Button
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents diagSaveMap As System.Windows.Forms.SaveFileDialog
	Friend WithEvents btnLoadMap As System.Windows.Forms.Button
	Friend WithEvents diagOpenMap As System.Windows.Forms.OpenFileDialog
	Friend WithEvents chkExpert As System.Windows.Forms.CheckBox
	Friend WithEvents lblCoord As System.Windows.Forms.Label
	Friend WithEvents tbXpertInput As System.Windows.Forms.TextBox
	Friend WithEvents btnXpertSet As System.Windows.Forms.Button

End Class
