<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSignOn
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
    Public WithEvents tmrSignOn As System.Windows.Forms.Timer
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lblZenvizoInc As System.Windows.Forms.Label
    Public WithEvents lblCpyright As System.Windows.Forms.Label
    Public WithEvents lblType As System.Windows.Forms.Label
    Public WithEvents lblFor As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents imgZenvizo As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSignOn))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrSignOn = New System.Windows.Forms.Timer(Me.components)
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblZenvizoInc = New System.Windows.Forms.Label()
        Me.lblCpyright = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblFor = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.imgZenvizo = New System.Windows.Forms.PictureBox()
        CType(Me.imgZenvizo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrSignOn
        '
        Me.tmrSignOn.Interval = 800
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(148, 208)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(113, 42)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version 1.1.1"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblZenvizoInc
        '
        Me.lblZenvizoInc.BackColor = System.Drawing.Color.White
        Me.lblZenvizoInc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZenvizoInc.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZenvizoInc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZenvizoInc.Location = New System.Drawing.Point(112, 280)
        Me.lblZenvizoInc.Name = "lblZenvizoInc"
        Me.lblZenvizoInc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZenvizoInc.Size = New System.Drawing.Size(193, 48)
        Me.lblZenvizoInc.TabIndex = 4
        Me.lblZenvizoInc.Text = "Zenvizo Electronics Inc."
        Me.lblZenvizoInc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCpyright
        '
        Me.lblCpyright.BackColor = System.Drawing.Color.White
        Me.lblCpyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCpyright.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCpyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCpyright.Location = New System.Drawing.Point(151, 176)
        Me.lblCpyright.Name = "lblCpyright"
        Me.lblCpyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCpyright.Size = New System.Drawing.Size(110, 25)
        Me.lblCpyright.TabIndex = 3
        Me.lblCpyright.Text = String.Format("Copyright 2011-{0}", Date.Now.Year)
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.White
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(112, 136)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(193, 25)
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "Setup and File Transfer"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFor
        '
        Me.lblFor.BackColor = System.Drawing.Color.White
        Me.lblFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFor.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFor.Location = New System.Drawing.Point(192, 112)
        Me.lblFor.Name = "lblFor"
        Me.lblFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFor.Size = New System.Drawing.Size(25, 17)
        Me.lblFor.TabIndex = 1
        Me.lblFor.Text = "for "
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.White
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Times New Roman", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(96, 32)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(233, 65)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "CTG-2A Programmer"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgZenvizo
        '
        Me.imgZenvizo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgZenvizo.Image = CType(resources.GetObject("imgZenvizo.Image"), System.Drawing.Image)
        Me.imgZenvizo.Location = New System.Drawing.Point(8, 0)
        Me.imgZenvizo.Name = "imgZenvizo"
        Me.imgZenvizo.Size = New System.Drawing.Size(65, 328)
        Me.imgZenvizo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgZenvizo.TabIndex = 6
        Me.imgZenvizo.TabStop = False
        '
        'frmSignOn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(347, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblZenvizoInc)
        Me.Controls.Add(Me.lblCpyright)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblFor)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.imgZenvizo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmSignOn"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Manager"
        CType(Me.imgZenvizo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
