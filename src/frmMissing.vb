Option Strict Off
Option Explicit On
''' <summary>
''' Lists the wave files of the open .dat that the unit lacks (strMissingWaves, filled by
''' WaveFileCheck). A wave spread over several slots is listed once.
''' </summary>
Friend Class frmMissing
	Inherits System.Windows.Forms.Form

	Private Sub frmMissing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim J As Short
		Dim strName As String

		For J = 0 To UBound(strMissingWaves)
			If strMissingWaves(J) <> "" Then
				strName = GetFileName(GetData(strMissingWaves(J), 1))
				If Not lstMissing.Items.Contains(strName) Then lstMissing.Items.Add(strName)
			End If
		Next J
	End Sub

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
End Class
