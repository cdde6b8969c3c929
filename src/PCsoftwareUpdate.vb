Imports System.Net
Imports System.IO
Imports System.Net.Http

''' <summary>
''' Reads a version file whose first line is the version and whose second line is the installer file
''' name, taken from the same server folder.
''' </summary>
Public Class PCsoftwareUpdate

    Dim SFDVIPPFilename As String = ""

    ''' <summary>
    ''' Folder of the update server, ending in "/"; the environment variable CTG2_UPDATE_URL replaces it.
    ''' </summary>
    Friend Shared ReadOnly Property UpdateURL As String
        Get
            Return If(Environment.GetEnvironmentVariable("CTG2_UPDATE_URL"), "https://updates.example/_install/")
        End Get
    End Property

    Private Sub VIPPFirmVersionDownload(sender As Object, e As OpenReadCompletedEventArgs)
        Dim stream As Stream
        Dim reader As StreamReader
        Try
            stream = e.Result
            Try
                reader = New StreamReader(stream)
                Try
                    Dim SplitVarTemp As String = reader.ReadToEnd
                    Dim SplitVar() As String
                    ' With no line break SplitVar stays Nothing, and SplitVar(0) throws.
                    If SplitVarTemp.Contains(vbCrLf) Then
                        SplitVar = SplitVarTemp.Replace(vbCrLf, vbLf).Split(vbLf)
                    ElseIf SplitVarTemp.Contains(vbLf) Then
                        SplitVar = SplitVarTemp.Split(vbLf)
                    ElseIf SplitVarTemp.Contains(vbCr) Then
                        SplitVar = SplitVarTemp.Split(vbCr)
                    End If
                    ' Any failure here, including from e.Result, ends in the outer Catch, which
                    ' does nothing.
                    Dim PCversion() As String = Split(SplitVar(0), ".", 4)
                    PCversion(0) = PCversion(0).Substring(1)
                    Dim PCfilename As String = SplitVar(1).TrimEnd
                    If Val(PCversion(0)) > My.Application.Info.Version.Major Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) > My.Application.Info.Version.Minor) Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) >= My.Application.Info.Version.Minor And Val(PCversion(2)) > My.Application.Info.Version.Build) Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) >= My.Application.Info.Version.Minor And Val(PCversion(2)) >= My.Application.Info.Version.Build And Val(PCversion(3)) > My.Application.Info.Version.Revision) Then
                        ' Run update, show dialog box
                        MyBase.Show()
                        Me.TopMost = True
                        Me.TopMost = False
                        Dim answerVal As DialogResult = MsgBox("New software V" & PCversion(0) & "." & PCversion(1) & "." & PCversion(2) & "." & PCversion(3) & " available!" & vbCrLf & vbCrLf & "Would you like to download the installer?", MsgBoxStyle.YesNo, "Software Update")
                        If answerVal = System.Windows.Forms.DialogResult.Yes Then
                            Dim savefiledlg As New SaveFileDialog With {
                                .CheckFileExists = False,
                                .CreatePrompt = True,
                                .AddExtension = True,
                                .DefaultExt = "zip",
                                .Filter = "Zip files (*.zip)|*.zip|All files (*.*)|*.*",
                                .FilterIndex = 0,
                                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
                                .FileName = PCfilename
                            }
                            If savefiledlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                TSSLbl.Text = "Downloading Software Update"
                                TSPBSet(100, 0, 1, 0)
                                SFDVIPPFilename = savefiledlg.FileName
                                StartDownload(PCfilename, savefiledlg.FileName)

                            End If
                        Else
                            reader.Close()
                            stream.Close()
                            Me.Close()
                        End If
                    Else
                        reader.Close()
                        stream.Close()
                        ' When bolShowUpdateProgress is false, an up-to-date check closes the form
                        ' without a message.
                        If bolShowUpdateProgress Then
                            TSSLbl.Text = "Your PC software is up to date!"
                            TSPBSet(100, 0, 1, 100)
                        Else
                            Me.Close()
                        End If
                    End If
                Finally
                    reader.Close()
                End Try
            Finally
                stream.Close()
            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Value must lie between Minimum and Maximum, so the range is set before the value.
    ''' </summary>
    Private Sub TSPBSet(TSPBmax As Integer, Optional TSPBmin As Integer = 0, Optional TSPBstep As Integer = 1, Optional TSPBval As Integer = 0)
        With ProgressBar1
            .Minimum = TSPBmin
            .Maximum = TSPBmax
            .Step = TSPBstep
            .Value = TSPBval
            .Visible = True
        End With
    End Sub

    Private Async Function CheckForPCVersionAsync() As Task
        Try
            Using client As New HttpClient()
                Dim uri As New Uri(UpdateURL & "CTG2APCver.txt")

                Dim PCreadString As String = Await client.GetStringAsync(uri)

                Dim SplitVar() As String

                If PCreadString.Contains(vbCrLf) Then
                    SplitVar = PCreadString.Replace(vbCrLf, vbLf).Split(vbLf)
                ElseIf PCreadString.Contains(vbLf) Then
                    SplitVar = PCreadString.Split(vbLf)
                ElseIf PCreadString.Contains(vbCr) Then
                    SplitVar = PCreadString.Split(vbCr)
                Else
                    ' A single line leaves no file name, so SplitVar(1) throws into the Catch.
                    SplitVar = {PCreadString}
                End If

                ' The first line needs four dotted parts. With fewer, PCversion(3) throws and the
                ' Catch below reports it.
                Dim PCversion() As String = Split(SplitVar(0), ".", 4)
                PCversion(0) = PCversion(0).Substring(1)
                ' The file name also forms the download URL and the default save name, so stray
                ' whitespace or CR is trimmed.
                Dim PCfilename As String = SplitVar(1).Trim

                If Val(PCversion(0)) > My.Application.Info.Version.Major Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) > My.Application.Info.Version.Minor) Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) >= My.Application.Info.Version.Minor And Val(PCversion(2)) > My.Application.Info.Version.Build) Or (Val(PCversion(0)) >= My.Application.Info.Version.Major And Val(PCversion(1)) >= My.Application.Info.Version.Minor And Val(PCversion(2)) >= My.Application.Info.Version.Build And Val(PCversion(3)) > My.Application.Info.Version.Revision) Then
                    ' Run update, show dialog box
                    Me.Show()
                    ' Switching TopMost on and off brings the form to the front without keeping it
                    ' above other windows.
                    Me.TopMost = True
                    Me.TopMost = False
                    Dim answerVal As DialogResult = MsgBox("New software V" & String.Join(".", PCversion) & " available!" & vbCrLf & "Would you like to download the installer?", MsgBoxStyle.YesNo, "Software Update")
                    If answerVal = System.Windows.Forms.DialogResult.Yes Then
                        Dim savefiledlg As New SaveFileDialog With {
                        .CheckFileExists = False,
                        .CreatePrompt = True,
                        .AddExtension = True,
                        .DefaultExt = "zip",
                        .Filter = "Zip files (*.zip)|*.zip|All files (*.*)|*.*",
                        .FilterIndex = 0,
                        .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
                        .FileName = PCfilename
                    }
                        If savefiledlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            TSSLbl.Text = "Downloading Software Update"
                            TSPBSet(100, 0, 1, 0)
                            ' The whole installer is held in memory before writing, and no
                            ' progress is reported for it.
                            Dim FWbytes() As Byte = Await client.GetByteArrayAsync(UpdateURL & PCfilename)
                            File.WriteAllBytes(savefiledlg.FileName, FWbytes)
                            MsgBox("Download complete.")
                        End If
                    Else
                        Me.Close()
                    End If
                Else
                    TSSLbl.Text = "Your PC software is up to date!"
                    TSPBSet(100, 0, 1, 100)
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error retrieving PC version: " & ex.Message)
        End Try
    End Function

    Private Async Sub StartDownload(filename As String, directory As String)
        TSSLbl.Text = "Downloading..."
        ' Without ConfigureAwait(False), the awaits in DownloadFileAsync resume on the UI thread,
        ' so this callback may set ProgressBar1.Value directly. The 0 to 100 percentages match the
        ' range set by TSPBSet.
        Await DownloadFileAsync(UpdateURL & filename, directory, Sub(percentage) Me.ProgressBar1.Value = percentage)
        TSSLbl.Text &= " - Completed"
        If MsgBox("Close the software and run the installer?" & vbCrLf & "Would you like to view downloaded file?", MsgBoxStyle.YesNo, "Software Update Downloaded") = MsgBoxResult.Yes Then
            ' directory holds the full path chosen in the save dialog.
            Process.Start("explorer", """" & directory & """")
        End If
        Me.Close()
    End Sub

    Private Async Function DownloadFileAsync(url As String, destinationPath As String, progress As Action(Of Integer)) As Task
        Using client As New HttpClient()
            Using response As HttpResponseMessage = Await client.GetAsync(url, HttpCompletionOption.ResponseHeadersRead)
                response.EnsureSuccessStatusCode()

                ' Without a Content-Length header this is -1, and no progress is reported.
                Dim totalBytes As Long = If(response.Content.Headers.ContentLength, -1)
                Using stream As Stream = Await response.Content.ReadAsStreamAsync()
                    Using fileStream As FileStream = File.Create(destinationPath)
                        Dim buffer As Byte() = New Byte(8192 - 1) {}
                        Dim totalBytesRead As Long = 0
                        Dim bytesRead As Integer

                        Do
                            ' ReadAsync returns 0 only at the end of the stream, which ends the
                            ' loop.
                            bytesRead = Await stream.ReadAsync(buffer, 0, buffer.Length)
                            If bytesRead > 0 Then
                                Await fileStream.WriteAsync(buffer, 0, bytesRead)
                                totalBytesRead += bytesRead

                                If totalBytes > 0 Then
                                    Dim percentage As Integer = CInt((totalBytesRead * 100L) / totalBytes)
                                    progress?.Invoke(percentage)
                                End If
                            End If
                        Loop While bytesRead > 0
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Errors are caught inside CheckForPCVersionAsync, so this Async Sub handler gets none.
    ''' </summary>
    Private Async Sub PCsoftwareUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Await CheckForPCVersionAsync()
    End Sub
End Class
