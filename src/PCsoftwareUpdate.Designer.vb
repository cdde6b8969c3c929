<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCsoftwareUpdate
    Inherits System.Windows.Forms.Form

    'Form ersetzt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PCsoftwareUpdate))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TSSLbl = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 40)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(288, 23)
        Me.ProgressBar1.TabIndex = 0
        '
        'TSSLbl
        '
        Me.TSSLbl.AutoSize = True
        Me.TSSLbl.Location = New System.Drawing.Point(13, 13)
        Me.TSSLbl.Name = "TSSLbl"
        Me.TSSLbl.Size = New System.Drawing.Size(117, 13)
        Me.TSSLbl.TabIndex = 1
        Me.TSSLbl.Text = "Checking for updates..."
        '
        'PCsoftwareUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 74)
        Me.Controls.Add(Me.TSSLbl)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PCsoftwareUpdate"
        Me.Text = "CTG-2A"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents TSSLbl As Label
End Class
