Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one message-loop thread, as the program does, and answers the
''' message boxes they raise so that no test waits on a modal dialog.
''' </summary>
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Texts typed into the next InputBoxes (on Mono a plain Form with a TextBox).</summary>
    Public ReadOnly Typed As New Queue(Of String)
    Private host As Control

    ''' <summary>The program's default form instances (those of the forms' thread).</summary>
    Friend ReadOnly Property Forms As Global.CTG2.My.MyProject.MyForms
        Get
            Return Global.CTG2.My.MyProject.Forms
        End Get
    End Property
    Private ReadOnly ready As New ManualResetEvent(False)

    Private Sub Start()
        SyncLock ready
            If host IsNot Nothing Then Return
            Dim t As New Thread(AddressOf Loop1) With {.IsBackground = True}
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            ready.WaitOne()
        End SyncLock
    End Sub

    Private Sub Loop1()
        Dim c As New Control
        c.CreateControl()
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, AddressOf CloseDialogs
        closer.Start()
        host = c
        ready.Set()
        Application.Run()
    End Sub

    Private Sub CloseDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim n = f.GetType().Name
            If n = "MessageBoxForm" OrElse n.Contains("InputBox") OrElse f.GetType() Is GetType(Form) Then
                Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                SyncLock Messages
                    Messages.Add(If(fld Is Nothing, f.Text, CStr(fld.GetValue(f))))
                    Dim box = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                    If box IsNot Nothing AndAlso Typed.Count > 0 Then box.Text = Typed.Dequeue()
                    f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                End SyncLock
            End If
        Next
    End Sub

    ''' <summary>Runs the action on the forms' thread and passes on what it throws.</summary>
    Public Sub Run(action As Action)
        Dim err As Exception = Nothing
        Start()
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            err = ex
                        End Try
                    End Sub)
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>Starts the action on the forms' thread and returns at once (for handlers that may wait).</summary>
    Public Sub Post(action As Action)
        Start()
        host.BeginInvoke(action)
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim r As T
        Run(Sub() r = f())
        Return r
    End Function

    ''' <summary>Lets the forms' timers and events run until the condition holds or the time is up.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 10000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do
            If Run(cond) Then Return True
            Thread.Sleep(50)
        Loop While sw.ElapsedMilliseconds < ms
        Return False
    End Function

    ''' <summary>Calls a form's own (private) event handler, as its control's event would.</summary>
    Public Sub Handler(form As Object, name As String, Optional sender As Object = Nothing)
        Dim m = form.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Run(Sub() m.Invoke(form, If(m.GetParameters().Length = 0, Nothing, New Object() {sender, EventArgs.Empty})))
    End Sub

    Public Function LastMessage() As String
        SyncLock Messages
            Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
        End SyncLock
    End Function
End Module
