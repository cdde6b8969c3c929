' Stand-in for the VB6 control arrays of Microsoft.VisualBasic.Compatibility.VB6 (ComboBoxArray,
' LabelArray, TextBoxArray, RadioButtonArray, GroupBoxArray), which Mono does not ship. Only the
' members the designers and forms use: SetIndex, GetIndex, Item and the members' events.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Holds controls by index. Each control joins with SetIndex; its events are then raised by the
    ''' array with the control as sender, so one handler serves every member.
    ''' </summary>
    Public MustInherit Class ControlArrayBase(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New Dictionary(Of Short, T)
        Private ReadOnly indexes As New Dictionary(Of T, Short)

        Public Event Click As EventHandler

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal ctrl As T, ByVal index As Short)
            controls(index) = ctrl
            indexes(ctrl) = index
            AddHandler ctrl.Click, Sub(sender, e) RaiseEvent Click(sender, e)
            HookUp(ctrl)
        End Sub

        ''' <summary>Hooks the events the array type adds to Click.</summary>
        Protected Overridable Sub HookUp(ByVal ctrl As T)
        End Sub

        Public Function GetIndex(ByVal ctrl As T) As Short
            Return indexes(ctrl)
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return controls(index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits ControlArrayBase(Of ComboBox)

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookUp(ByVal ctrl As ComboBox)
            AddHandler ctrl.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArrayBase(Of RadioButton)

        Public Event CheckedChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub HookUp(ByVal ctrl As RadioButton)
            AddHandler ctrl.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArrayBase(Of TextBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArrayBase(Of Label)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArrayBase(Of GroupBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
