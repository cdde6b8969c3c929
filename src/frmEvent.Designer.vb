<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmEvent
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
	Public WithEvents lblSchedule As System.Windows.Forms.Label
	Public WithEvents cmbSchedule As System.Windows.Forms.ComboBox
	Public WithEvents lblTarget As System.Windows.Forms.Label
	Public WithEvents cmbTarget As System.Windows.Forms.ComboBox
	Public WithEvents lblTask As System.Windows.Forms.Label
	Public WithEvents cmbTask As System.Windows.Forms.ComboBox
	Public WithEvents chkDates As System.Windows.Forms.CheckBox
	Public WithEvents lblStart As System.Windows.Forms.Label
	Public WithEvents dtpStart As System.Windows.Forms.DateTimePicker
	Public WithEvents lblStop As System.Windows.Forms.Label
	Public WithEvents dtpStop As System.Windows.Forms.DateTimePicker
	Public WithEvents lblTime As System.Windows.Forms.Label
	Public WithEvents dtpTime As System.Windows.Forms.DateTimePicker
	Public WithEvents lblRelay As System.Windows.Forms.Label
	Public WithEvents txtRelay As System.Windows.Forms.TextBox
	Public WithEvents lblVolume As System.Windows.Forms.Label
	Public WithEvents txtVolume As System.Windows.Forms.TextBox
	Public WithEvents lblDays As System.Windows.Forms.Label
	Public WithEvents chkSun As System.Windows.Forms.CheckBox
	Public WithEvents chkMon As System.Windows.Forms.CheckBox
	Public WithEvents chkTue As System.Windows.Forms.CheckBox
	Public WithEvents chkWed As System.Windows.Forms.CheckBox
	Public WithEvents chkThu As System.Windows.Forms.CheckBox
	Public WithEvents chkFri As System.Windows.Forms.CheckBox
	Public WithEvents chkSat As System.Windows.Forms.CheckBox
	Public WithEvents lblNotes As System.Windows.Forms.Label
	Public WithEvents txtNotes As System.Windows.Forms.TextBox
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblSchedule = New System.Windows.Forms.Label()
		Me.cmbSchedule = New System.Windows.Forms.ComboBox()
		Me.lblTarget = New System.Windows.Forms.Label()
		Me.cmbTarget = New System.Windows.Forms.ComboBox()
		Me.lblTask = New System.Windows.Forms.Label()
		Me.cmbTask = New System.Windows.Forms.ComboBox()
		Me.chkDates = New System.Windows.Forms.CheckBox()
		Me.lblStart = New System.Windows.Forms.Label()
		Me.dtpStart = New System.Windows.Forms.DateTimePicker()
		Me.lblStop = New System.Windows.Forms.Label()
		Me.dtpStop = New System.Windows.Forms.DateTimePicker()
		Me.lblTime = New System.Windows.Forms.Label()
		Me.dtpTime = New System.Windows.Forms.DateTimePicker()
		Me.lblRelay = New System.Windows.Forms.Label()
		Me.txtRelay = New System.Windows.Forms.TextBox()
		Me.lblVolume = New System.Windows.Forms.Label()
		Me.txtVolume = New System.Windows.Forms.TextBox()
		Me.lblDays = New System.Windows.Forms.Label()
		Me.chkSun = New System.Windows.Forms.CheckBox()
		Me.chkMon = New System.Windows.Forms.CheckBox()
		Me.chkTue = New System.Windows.Forms.CheckBox()
		Me.chkWed = New System.Windows.Forms.CheckBox()
		Me.chkThu = New System.Windows.Forms.CheckBox()
		Me.chkFri = New System.Windows.Forms.CheckBox()
		Me.chkSat = New System.Windows.Forms.CheckBox()
		Me.lblNotes = New System.Windows.Forms.Label()
		Me.txtNotes = New System.Windows.Forms.TextBox()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'lblSchedule
		'
		Me.lblSchedule.Location = New System.Drawing.Point(8, 11)
		Me.lblSchedule.Name = "lblSchedule"
		Me.lblSchedule.Size = New System.Drawing.Size(70, 17)
		Me.lblSchedule.TabIndex = 0
		Me.lblSchedule.Text = "Schedule"
		'
		'cmbSchedule
		'
		Me.cmbSchedule.Location = New System.Drawing.Point(80, 8)
		Me.cmbSchedule.Name = "cmbSchedule"
		Me.cmbSchedule.Size = New System.Drawing.Size(200, 22)
		Me.cmbSchedule.TabIndex = 1
		'
		'lblTarget
		'
		Me.lblTarget.Location = New System.Drawing.Point(296, 11)
		Me.lblTarget.Name = "lblTarget"
		Me.lblTarget.Size = New System.Drawing.Size(70, 17)
		Me.lblTarget.TabIndex = 2
		Me.lblTarget.Text = "Change to"
		'
		'cmbTarget
		'
		Me.cmbTarget.Location = New System.Drawing.Point(368, 8)
		Me.cmbTarget.Name = "cmbTarget"
		Me.cmbTarget.Size = New System.Drawing.Size(200, 22)
		Me.cmbTarget.TabIndex = 3
		'
		'lblTask
		'
		Me.lblTask.Location = New System.Drawing.Point(8, 39)
		Me.lblTask.Name = "lblTask"
		Me.lblTask.Size = New System.Drawing.Size(70, 17)
		Me.lblTask.TabIndex = 4
		Me.lblTask.Text = "Task"
		'
		'cmbTask
		'
		Me.cmbTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTask.Location = New System.Drawing.Point(80, 36)
		Me.cmbTask.Name = "cmbTask"
		Me.cmbTask.Size = New System.Drawing.Size(488, 22)
		Me.cmbTask.TabIndex = 5
		'
		'chkDates
		'
		Me.chkDates.Location = New System.Drawing.Point(8, 64)
		Me.chkDates.Name = "chkDates"
		Me.chkDates.Size = New System.Drawing.Size(70, 22)
		Me.chkDates.TabIndex = 6
		Me.chkDates.Text = "Dates"
		'
		'lblStart
		'
		Me.lblStart.Location = New System.Drawing.Point(80, 67)
		Me.lblStart.Name = "lblStart"
		Me.lblStart.Size = New System.Drawing.Size(40, 17)
		Me.lblStart.TabIndex = 7
		Me.lblStart.Text = "Start"
		'
		'dtpStart
		'
		Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpStart.CustomFormat = "M/d/yyyy"
		Me.dtpStart.Location = New System.Drawing.Point(120, 64)
		Me.dtpStart.Name = "dtpStart"
		Me.dtpStart.Size = New System.Drawing.Size(110, 22)
		Me.dtpStart.TabIndex = 8
		'
		'lblStop
		'
		Me.lblStop.Location = New System.Drawing.Point(296, 67)
		Me.lblStop.Name = "lblStop"
		Me.lblStop.Size = New System.Drawing.Size(40, 17)
		Me.lblStop.TabIndex = 9
		Me.lblStop.Text = "Stop"
		'
		'dtpStop
		'
		Me.dtpStop.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpStop.CustomFormat = "M/d/yyyy"
		Me.dtpStop.Location = New System.Drawing.Point(336, 64)
		Me.dtpStop.Name = "dtpStop"
		Me.dtpStop.Size = New System.Drawing.Size(110, 22)
		Me.dtpStop.TabIndex = 10
		'
		'lblTime
		'
		Me.lblTime.Location = New System.Drawing.Point(8, 95)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.Size = New System.Drawing.Size(70, 17)
		Me.lblTime.TabIndex = 11
		Me.lblTime.Text = "Time"
		'
		'dtpTime
		'
		Me.dtpTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpTime.CustomFormat = "h:mm tt"
		Me.dtpTime.ShowUpDown = True
		Me.dtpTime.Location = New System.Drawing.Point(80, 92)
		Me.dtpTime.Name = "dtpTime"
		Me.dtpTime.Size = New System.Drawing.Size(110, 22)
		Me.dtpTime.TabIndex = 12
		'
		'lblRelay
		'
		Me.lblRelay.Location = New System.Drawing.Point(208, 95)
		Me.lblRelay.Name = "lblRelay"
		Me.lblRelay.Size = New System.Drawing.Size(70, 17)
		Me.lblRelay.TabIndex = 13
		Me.lblRelay.Text = "Relay time"
		'
		'txtRelay
		'
		Me.txtRelay.MaxLength = 5
		Me.txtRelay.Location = New System.Drawing.Point(280, 92)
		Me.txtRelay.Name = "txtRelay"
		Me.txtRelay.Size = New System.Drawing.Size(60, 22)
		Me.txtRelay.TabIndex = 14
		'
		'lblVolume
		'
		Me.lblVolume.Location = New System.Drawing.Point(368, 95)
		Me.lblVolume.Name = "lblVolume"
		Me.lblVolume.Size = New System.Drawing.Size(50, 17)
		Me.lblVolume.TabIndex = 15
		Me.lblVolume.Text = "Volume"
		'
		'txtVolume
		'
		Me.txtVolume.MaxLength = 6
		Me.txtVolume.Location = New System.Drawing.Point(424, 92)
		Me.txtVolume.Name = "txtVolume"
		Me.txtVolume.Size = New System.Drawing.Size(60, 22)
		Me.txtVolume.TabIndex = 16
		'
		'lblDays
		'
		Me.lblDays.Location = New System.Drawing.Point(8, 123)
		Me.lblDays.Name = "lblDays"
		Me.lblDays.Size = New System.Drawing.Size(70, 17)
		Me.lblDays.TabIndex = 17
		Me.lblDays.Text = "Days"
		'
		'chkSun
		'
		Me.chkSun.Location = New System.Drawing.Point(80, 120)
		Me.chkSun.Name = "chkSun"
		Me.chkSun.Size = New System.Drawing.Size(54, 22)
		Me.chkSun.TabIndex = 18
		Me.chkSun.Text = "Sun"
		'
		'chkMon
		'
		Me.chkMon.Location = New System.Drawing.Point(136, 120)
		Me.chkMon.Name = "chkMon"
		Me.chkMon.Size = New System.Drawing.Size(54, 22)
		Me.chkMon.TabIndex = 19
		Me.chkMon.Text = "Mon"
		'
		'chkTue
		'
		Me.chkTue.Location = New System.Drawing.Point(192, 120)
		Me.chkTue.Name = "chkTue"
		Me.chkTue.Size = New System.Drawing.Size(54, 22)
		Me.chkTue.TabIndex = 20
		Me.chkTue.Text = "Tue"
		'
		'chkWed
		'
		Me.chkWed.Location = New System.Drawing.Point(248, 120)
		Me.chkWed.Name = "chkWed"
		Me.chkWed.Size = New System.Drawing.Size(54, 22)
		Me.chkWed.TabIndex = 21
		Me.chkWed.Text = "Wed"
		'
		'chkThu
		'
		Me.chkThu.Location = New System.Drawing.Point(304, 120)
		Me.chkThu.Name = "chkThu"
		Me.chkThu.Size = New System.Drawing.Size(54, 22)
		Me.chkThu.TabIndex = 22
		Me.chkThu.Text = "Thu"
		'
		'chkFri
		'
		Me.chkFri.Location = New System.Drawing.Point(360, 120)
		Me.chkFri.Name = "chkFri"
		Me.chkFri.Size = New System.Drawing.Size(54, 22)
		Me.chkFri.TabIndex = 23
		Me.chkFri.Text = "Fri"
		'
		'chkSat
		'
		Me.chkSat.Location = New System.Drawing.Point(416, 120)
		Me.chkSat.Name = "chkSat"
		Me.chkSat.Size = New System.Drawing.Size(54, 22)
		Me.chkSat.TabIndex = 24
		Me.chkSat.Text = "Sat"
		'
		'lblNotes
		'
		Me.lblNotes.Location = New System.Drawing.Point(8, 151)
		Me.lblNotes.Name = "lblNotes"
		Me.lblNotes.Size = New System.Drawing.Size(70, 17)
		Me.lblNotes.TabIndex = 25
		Me.lblNotes.Text = "Notes"
		'
		'txtNotes
		'
		Me.txtNotes.Location = New System.Drawing.Point(80, 148)
		Me.txtNotes.Name = "txtNotes"
		Me.txtNotes.Size = New System.Drawing.Size(488, 22)
		Me.txtNotes.TabIndex = 26
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(424, 180)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(65, 25)
		Me.cmdSave.TabIndex = 27
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(503, 180)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.TabIndex = 28
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'frmEvent
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(577, 213)
		Me.Controls.Add(Me.lblSchedule)
		Me.Controls.Add(Me.cmbSchedule)
		Me.Controls.Add(Me.lblTarget)
		Me.Controls.Add(Me.cmbTarget)
		Me.Controls.Add(Me.lblTask)
		Me.Controls.Add(Me.cmbTask)
		Me.Controls.Add(Me.chkDates)
		Me.Controls.Add(Me.lblStart)
		Me.Controls.Add(Me.dtpStart)
		Me.Controls.Add(Me.lblStop)
		Me.Controls.Add(Me.dtpStop)
		Me.Controls.Add(Me.lblTime)
		Me.Controls.Add(Me.dtpTime)
		Me.Controls.Add(Me.lblRelay)
		Me.Controls.Add(Me.txtRelay)
		Me.Controls.Add(Me.lblVolume)
		Me.Controls.Add(Me.txtVolume)
		Me.Controls.Add(Me.lblDays)
		Me.Controls.Add(Me.chkSun)
		Me.Controls.Add(Me.chkMon)
		Me.Controls.Add(Me.chkTue)
		Me.Controls.Add(Me.chkWed)
		Me.Controls.Add(Me.chkThu)
		Me.Controls.Add(Me.chkFri)
		Me.Controls.Add(Me.chkSat)
		Me.Controls.Add(Me.lblNotes)
		Me.Controls.Add(Me.txtNotes)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdClose)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(267, 10)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmEvent"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Event"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
