<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNetworkCard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNetworkCard))
        Me.labelNetworkCard = New System.Windows.Forms.Label
        Me.comboBoxNetworkCards = New System.Windows.Forms.ComboBox
        Me.buttonApplyNetworkCard = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SuspendLayout()
        '
        'labelNetworkCard
        '
        Me.labelNetworkCard.Location = New System.Drawing.Point(12, 24)
        Me.labelNetworkCard.Name = "labelNetworkCard"
        Me.labelNetworkCard.Size = New System.Drawing.Size(90, 33)
        Me.labelNetworkCard.TabIndex = 63
        Me.labelNetworkCard.Text = "Select Network Adaptor:"
        Me.labelNetworkCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'comboBoxNetworkCards
        '
        Me.comboBoxNetworkCards.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboBoxNetworkCards.FormattingEnabled = True
        Me.comboBoxNetworkCards.Location = New System.Drawing.Point(108, 29)
        Me.comboBoxNetworkCards.Name = "comboBoxNetworkCards"
        Me.comboBoxNetworkCards.Size = New System.Drawing.Size(494, 22)
        Me.comboBoxNetworkCards.TabIndex = 64
        '
        'buttonApplyNetworkCard
        '
        Me.buttonApplyNetworkCard.Location = New System.Drawing.Point(608, 27)
        Me.buttonApplyNetworkCard.Name = "buttonApplyNetworkCard"
        Me.buttonApplyNetworkCard.Size = New System.Drawing.Size(75, 23)
        Me.buttonApplyNetworkCard.TabIndex = 65
        Me.buttonApplyNetworkCard.Text = "Apply"
        Me.buttonApplyNetworkCard.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(696, 24)
        Me.MenuStrip1.TabIndex = 66
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FrmNetworkCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(696, 66)
        Me.Controls.Add(Me.buttonApplyNetworkCard)
        Me.Controls.Add(Me.comboBoxNetworkCards)
        Me.Controls.Add(Me.labelNetworkCard)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FrmNetworkCard"
        Me.Text = "Network Adaptor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents labelNetworkCard As System.Windows.Forms.Label
    Private WithEvents comboBoxNetworkCards As System.Windows.Forms.ComboBox
    Private WithEvents buttonApplyNetworkCard As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
End Class
