Option Strict Off
Option Explicit On
Partial Friend Class frmSetupInputs
	Inherits System.Windows.Forms.Form
	Public WithEvents _lblRepeat_1 As System.Windows.Forms.Label
	Public WithEvents _fraTrigger1_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents _cmbMode_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbTrigMode_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbVolume_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbRepeat_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbType_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbContact_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbTrigger_0 As System.Windows.Forms.ComboBox
	Public WithEvents _lblMode_0 As System.Windows.Forms.Label
	Public WithEvents _lblTrigMode_0 As System.Windows.Forms.Label
	Public WithEvents _lblVolume_0 As System.Windows.Forms.Label
	Public WithEvents _lblRepeat_0 As System.Windows.Forms.Label
	Public WithEvents _lblType_0 As System.Windows.Forms.Label
	Public WithEvents _lblContact_0 As System.Windows.Forms.Label
	Public WithEvents _lblWave_0 As System.Windows.Forms.Label
	Public WithEvents _fraTrigger1_0 As System.Windows.Forms.GroupBox
	Public WithEvents lblName As System.Windows.Forms.Label
	''' <summary>
	''' These compatibility arrays group the per-channel controls. The library reports each
	''' element's index through GetIndex, so one handler can serve every channel. A control joins an
	''' array only when it is registered with SetIndex.
	''' </summary>
	Public WithEvents cmbContact As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbMode As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbRepeat As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbTrigMode As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbTrigger As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmbVolume As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents fraTrigger1 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lblContact As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblMode As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblRepeat As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblTrigMode As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblType As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblVolume As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblWave As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
