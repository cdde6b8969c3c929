' Handles three Tools menu commands, each of which needs a connected unit or checks for one. The
' Comport command can start a run through frmRun, or can place the unit in off mode over SaxComm.
' In both cases it then opens frmDiscover and hides this form. It waits on Timer4 and blnWait by
' pumping messages, so other code must clear them before it can carry on. Diagnostics opens
' frmDiag after a passcode check, and Security code opens frmUserPass and hides this form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form

    Public Sub mnuToolsComport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsComport.Click
        ' This is set before any prompt, so it stays True even when the user backs out below.
        BolDiscoverAfterRun = True

        Dim intAnswer As MsgBoxResult
        If strSaved = "notsaved" Then
            intAnswer = MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
            Select Case intAnswer
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If

        ' Any runtime error from here on jumps to InvalidPort4, which reports it and ends the
        ' handler, so frmDiscover is not shown and this form stays visible.
        On Error GoTo InvalidPort4

        If strConnectStatus = "connected" Then

            ' With no records the run offer is skipped, and only the off-mode path is offered.
            If Not intRecCount = 0 Then
                intAnswer = MsgBox("               Do you want to start running?", MsgBoxStyle.YesNoCancel)

                Select Case intAnswer
                    Case MsgBoxResult.Yes
                        blnWait = True

                        If (strSaved = "notsaved") Or (strUploaded = "notuploaded") Then
                            intAnswer = MsgBox("Are you sure the CTG-2A has been uploaded?", MsgBoxStyle.YesNo)
                            Select Case intAnswer
                                Case MsgBoxResult.Yes
                                Case MsgBoxResult.No
                                    Exit Sub
                            End Select
                        End If

                        MuxSet("main")

                        Timer4.Enabled = True
                        ' Busy-waits while keeping the UI responsive, until something else sets
                        ' Timer4.Enabled back to False; if that never happens, this handler never
                        ' returns.
                        Do While True = Timer4.Enabled
                            System.Windows.Forms.Application.DoEvents()
                        Loop

                        Dim tempbyte As Short
                        tempbyte = EEread(248)
                        ' Keeps only bit 3 of the value EEread returns for 248; for example, a
                        ' value of 12 gives 12 And 8 = 8, which is reported as a clock error.
                        tempbyte = tempbyte And 8

                        If tempbyte = 8 Then
                            MsgBox("Unit has a clock/calendar error, go to " & vbCrLf & "the Set up Clock screen to set the time!")
                            Exit Sub
                        End If

                        frmRun.Show()
                        frmRun.TopMost = True
                        ' Turning TopMost on and then off brings frmRun to the front without
                        ' leaving it always on top.
                        frmRun.TopMost = False

                        ' Stays here until blnWait becomes False, which this handler never does
                        ' itself.
                        Do While True = blnWait
                            System.Windows.Forms.Application.DoEvents()
                        Loop

                        frmDiscover.Show()
                        frmDiscover.TopMost = True
                        frmDiscover.TopMost = False

                        Me.Hide()
                        Exit Sub
                    ' No has no Exit Sub, so control falls past the Select into the off-mode
                    ' commands and frmDiscover below.
                    Case MsgBoxResult.No
                    Case MsgBoxResult.Cancel 'go back to program- don't exit to DOS (like clicking exit button)
                        Exit Sub
                End Select
            Else
                intAnswer = MsgBox("Caution: This will place the currently connected unit in the Off Mode, continue?", MsgBoxStyle.YesNo)
                Select Case intAnswer
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        ' Declining off mode runs OpenaFile and keeps this form shown.
                        Call OpenaFile()
                        Exit Sub
                End Select
            End If

            MuxSet("main")

            Timer4.Enabled = True
            Do While True = Timer4.Enabled
                System.Windows.Forms.Application.DoEvents()
            Loop

            SaxComm.InputLen = 2
            SaxComm.InTimeOut = 2000

            ' If the port is closed, nothing is sent, but frmDiscover is still shown.
            If SaxComm.PortOpen = True Then
                'turn remote off
                SaxComm.OutputArray = New Byte() {166, 13}
                ' Reads up to InputLen bytes of the reply into strData.
                strData = SaxComm.Input
            End If

        End If

        frmDiscover.Show()
        frmDiscover.TopMost = True
        frmDiscover.TopMost = False

        Me.Hide()

        Exit Sub
InvalidPort4:
        MsgBox("Communication error!")
    End Sub



    Public Sub mnuToolsDiagnostics_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnostics.Click

        If Not strConnectStatus = "connected" Then
            MsgBox("CTG-2A must be connected!")
        Else
            Dim diagstr As String
            diagstr = InputBox("This screen is for Northbeam Technical Support only. If you are an authorized user, enter the passcode below - - -", "Diagnostic Security")
            ' Only an exact match with the fixed passcode opens frmDiag; any other entry gets the
            ' error message.
            If diagstr = "845464" Then
                frmDiag.Show()
                frmDiag.TopMost = True
                frmDiag.TopMost = False
            Else
                MsgBox("Incorrect code!")
            End If


        End If


    End Sub

    ''' <summary>
    ''' frmUserPass shows this form again and clears blnWait when it closes.
    ''' </summary>
    Public Sub mnuToolsSecuritycode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsSecuritycode.Click
        ' Checked first, so an unconnected unit leaves blnWait and this form's visibility
        ' unchanged.
        If strConnectStatus <> "connected" Then
            MsgBox("CTG-2A must be connected!")
            Exit Sub
        End If
        blnWait = True
        frmUserPass.Show()
        Me.Hide()
    End Sub


End Class
