' Fills and monitors the four trigger-input rows of the setup form. ScreenUpdate copies fields of
' each strTrigger record into that row's combo boxes. It then enables or greys out the row
' depending on which trigger file is selected. TimerTriggerRefresh polls the device through
' frmMain1.SaxComm and shows each input as OPEN or CLOSED. TriggerRefreshIsEnabled records whether
' polling was requested: Deactivate stops the timer but keeps the flag, so Activated restarts
' polling only after EnableTriggerRefresh, and not after DisableTriggerRefresh. AllOff and AllOn
' switch the four command buttons together.
Partial Friend Class frmSetupInputs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are indexed 0 to 3. The field number passed to GetData decides which part of each row's
    ''' record goes into which combo box.
    ''' </summary>
    Private Sub ScreenUpdate()
        Dim index As Short
        Dim MyTemp As String

        For index = 0 To 3

            MyTemp = GetData(strTrigger(index), 3)
            cmbType.Item(index).Text = MyTemp

            MyTemp = GetData(strTrigger(index), 2)
            cmbContact.Item(index).Text = MyTemp

            MyTemp = GetData(strTrigger(index), 4)
            cmbRepeat.Item(index).Text = MyTemp

            MyTemp = GetData(strTrigger(index), 5)
            cmbVolume.Item(index).Text = MyTemp

            MyTemp = GetData(strTrigger(index), 6)
            cmbMode.Item(index).Text = MyTemp

            MyTemp = GetData(strTrigger(index), 7)
            cmbTrigMode.Item(index).Text = MyTemp
        Next

        ' This second loop runs after every row's settings are filled in. The enable state reads
        ' cmbTrigger's SelectedIndex, which changes when the matching file name is assigned to
        ' Text; if the name matches the first list item, the row's other six combo boxes are
        ' disabled.
        For index = 0 To 3

            MyTemp = GetData(strTrigger(index), 1)
            cmbTrigger.Item(index).Text = GetFileName(MyTemp)

            If (cmbTrigger.Item(index).SelectedIndex = 0) Then
                cmbType.Item(index).Enabled = False
                cmbContact.Item(index).Enabled = False
                cmbRepeat.Item(index).Enabled = False
                cmbVolume.Item(index).Enabled = False
                cmbMode.Item(index).Enabled = False
                cmbTrigMode.Item(index).Enabled = False
            Else
                cmbType.Item(index).Enabled = True
                cmbContact.Item(index).Enabled = True
                cmbRepeat.Item(index).Enabled = True
                cmbVolume.Item(index).Enabled = True
                cmbMode.Item(index).Enabled = True
                cmbTrigMode.Item(index).Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' One-shot timer: the first tick switches it off, so it fires once for each time it is
    ''' enabled.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub

    ''' <summary>
    ''' Disables the close, send, receive and save buttons together. AllOn turns the same four back
    ''' on, so the two should be used as a pair.
    ''' </summary>
    Private Sub AllOff()
        cmdClose.Enabled = False
        cmdSend.Enabled = False
        cmdRecv.Enabled = False
        cmdSave.Enabled = False
    End Sub

    Private Sub AllOn()
        cmdClose.Enabled = True
        cmdSend.Enabled = True
        cmdRecv.Enabled = True
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' If Process.Start fails, for example because the PDF is missing from the application
    ''' directory or nothing can open it, On Error jumps to the message instead of raising the
    ''' error.
    ''' </summary>
    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo E_invalidURL
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\CTG-2A.pdf")
        Exit Sub
E_invalidURL:
        MsgBox("Product Manual Not Available!")

    End Sub

    ''' <summary>
    ''' Runs only while the timer is enabled. When connected, it sends a six-byte request and reads
    ''' a reply that must start with "[" followed by one status byte. Bits 0 to 3 of that byte map
    ''' to triggers 1 to 4, and a set bit means OPEN.
    ''' </summary>
    Private Sub TimerTriggerRefresh_Tick(sender As Object, e As EventArgs) Handles TimerTriggerRefresh.Tick
        Try

            If strConnectStatus = "connected" Then


                Dim lngGroup As Short
                Dim checkSum As Byte
                Dim str1, str2 As String

                checkSum = 191
                ' The final byte is a two's-complement checksum: (256 - 191) Mod 256 = 65. The Mod
                ' would turn a sum of 0 into 0 instead of 256, which would not fit in a Byte.
                checkSum = (256 - checkSum) Mod 256

                ' The reply length and the 1000 ms timeout are set before OutputArray sends the
                ' request, so the Input read that follows uses them.
                frmMain1.SaxComm.InputLen = 4
                frmMain1.SaxComm.InTimeOut = 1000
                frmMain1.SaxComm.OutputArray = New Byte() {171, 1, 0, 6, checkSum, 13}
                str2 = frmMain1.SaxComm.Input
                If Strings.Left(str2, 1) <> "[" Then
                    LabelTiggerState1.Text = "Error reading trigger state"
                    LabelTiggerState2.Text = "Error reading trigger state"
                    LabelTiggerState3.Text = "Error reading trigger state"
                    LabelTiggerState4.Text = "Error reading trigger state"
                Else
                    str1 = Mid(str2, 2, 1)
                    ' Code page 28591 maps each character 0–255 to the byte of the same value, so
                    ' this turns the second reply character back into the raw status byte. For
                    ' example, a status of 5 (bits 1 and 4) shows triggers 1 and 3 as OPEN and
                    ' triggers 2 and 4 as CLOSED.
                    lngGroup = System.Text.Encoding.GetEncoding(28591).GetBytes(str1)(0)
                    If (lngGroup And 1) Then
                        LabelTiggerState1.Text = "Trigger is currently: OPEN"
                    Else
                        LabelTiggerState1.Text = "Trigger is currently: CLOSED"
                    End If
                    If (lngGroup And 2) Then
                        LabelTiggerState2.Text = "Trigger is currently: OPEN"
                    Else
                        LabelTiggerState2.Text = "Trigger is currently: CLOSED"
                    End If
                    If (lngGroup And 4) Then
                        LabelTiggerState3.Text = "Trigger is currently: OPEN"
                    Else
                        LabelTiggerState3.Text = "Trigger is currently: CLOSED"
                    End If
                    If (lngGroup And 8) Then
                        LabelTiggerState4.Text = "Trigger is currently: OPEN"
                    Else
                        LabelTiggerState4.Text = "Trigger is currently: CLOSED"
                    End If
                End If
            Else
                LabelTiggerState1.Text = "Offline"
                LabelTiggerState2.Text = "Offline"
                LabelTiggerState3.Text = "Offline"
                LabelTiggerState4.Text = "Offline"
            End If
        Catch
            LabelTiggerState1.Text = "Error reading trigger state"
            LabelTiggerState2.Text = "Error reading trigger state"
            LabelTiggerState3.Text = "Error reading trigger state"
            LabelTiggerState4.Text = "Error reading trigger state"
        End Try
    End Sub

    ''' <summary>
    ''' Stops polling while the form is inactive and blanks the states, but leaves
    ''' TriggerRefreshIsEnabled set so Activated can resume polling.
    ''' </summary>
    Private Sub frmSetupInputs_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        TimerTriggerRefresh.Enabled = False
        LabelTiggerState1.Text = "Trigger is currently:"
        LabelTiggerState2.Text = "Trigger is currently:"
        LabelTiggerState3.Text = "Trigger is currently:"
        LabelTiggerState4.Text = "Trigger is currently:"
    End Sub

    Private Sub frmSetupInputs_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If TriggerRefreshIsEnabled Then
            TimerTriggerRefresh.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag as well as stopping the timer, so activating the form again does not restart
    ''' polling.
    ''' </summary>
    Public Sub DisableTriggerRefresh()
        TimerTriggerRefresh.Enabled = False
        TriggerRefreshIsEnabled = False
        LabelTiggerState1.Text = "Trigger is currently:"
        LabelTiggerState2.Text = "Trigger is currently:"
        LabelTiggerState3.Text = "Trigger is currently:"
        LabelTiggerState4.Text = "Trigger is currently:"
    End Sub

    Public Sub EnableTriggerRefresh()
        TimerTriggerRefresh.Enabled = True
        TriggerRefreshIsEnabled = True
    End Sub

    ''' <summary>
    ''' One-shot: the first tick switches the timer off.
    ''' </summary>
    Private Sub TimerScreenCapture_Tick(sender As Object, e As EventArgs) Handles TimerScreenCapture.Tick
        TimerScreenCapture.Enabled = False
    End Sub
End Class
