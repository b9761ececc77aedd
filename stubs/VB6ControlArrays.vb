' Working replacement for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6
' compatibility library does not load under Mono). Each array keeps its controls by the index the
' designer gave with SetIndex and re-raises their events with the control as sender.
Imports System.ComponentModel

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Component)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly Items As New SortedDictionary(Of Short, T)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            If Items.ContainsKey(Index) Then Unhook(Items(Index))
            Items(Index) = o
            Hook(o)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In Items
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return Items(Index)
            End Get
        End Property

        Public ReadOnly Property Count As Short
            Get
                Return CShort(Items.Count)
            End Get
        End Property

        ' Arrays whose controls raise events re-raise them from here.
        Protected Overridable Sub Hook(ByVal o As T)
        End Sub

        Protected Overridable Sub Unhook(ByVal o As T)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Event Click As EventHandler
        Public Event KeyDown As KeyEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As Button)
            AddHandler o.Click, AddressOf OnClick
            AddHandler o.KeyDown, AddressOf OnKeyDown
        End Sub

        Protected Overrides Sub Unhook(ByVal o As Button)
            RemoveHandler o.Click, AddressOf OnClick
            RemoveHandler o.KeyDown, AddressOf OnKeyDown
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Private Sub OnKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As Label)
            AddHandler o.Click, AddressOf OnClick
        End Sub

        Protected Overrides Sub Unhook(ByVal o As Label)
            RemoveHandler o.Click, AddressOf OnClick
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TimerArray
        Inherits BaseControlArray(Of System.Windows.Forms.Timer)
        Public Event Tick As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As System.Windows.Forms.Timer)
            AddHandler o.Tick, AddressOf OnTick
        End Sub

        Protected Overrides Sub Unhook(ByVal o As System.Windows.Forms.Timer)
            RemoveHandler o.Tick, AddressOf OnTick
        End Sub

        Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Tick(sender, e)
        End Sub
    End Class

End Namespace
