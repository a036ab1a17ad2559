' Stand-in for the VB6 compatibility library's control arrays (Microsoft.VisualBasic.Compatibility.VB6,
' not available here): only the members and events the PdfGuiDT forms use.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly items As New SortedDictionary(Of Short, Control)

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As Control, ByVal Index As Short)
            If items.ContainsKey(Index) Then Unhook(items(Index))
            items(Index) = o
            Hook(o)
        End Sub

        Public Function GetIndex(ByVal o As Object) As Short
            For Each kv As KeyValuePair(Of Short, Control) In items
                If kv.Value Is o Then Return kv.Key
            Next
            Return -1
        End Function

        Public ReadOnly Property Count() As Short
            Get
                Return CShort(items.Count)
            End Get
        End Property

        Public Function UBound() As Short
            If items.Count = 0 Then Return -1
            Return items.Keys.Max()
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return CType(items(Index), T)
            End Get
        End Property

        Protected Overridable Sub Hook(ByVal o As Control)
        End Sub
        Protected Overridable Sub Unhook(ByVal o As Control)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        ''' <summary>
        ''' Validating is the only event this stub relays from its text boxes. The library's
        ''' TextBoxArray also raises the controls' other events, such as TextChanged and KeyPress.
        ''' </summary>
        Public Event Validating As CancelEventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As Control)
            AddHandler o.Validating, AddressOf OnValidating
        End Sub
        Protected Overrides Sub Unhook(ByVal o As Control)
            RemoveHandler o.Validating, AddressOf OnValidating
        End Sub
        Private Sub OnValidating(ByVal sender As Object, ByVal e As CancelEventArgs)
            RaiseEvent Validating(sender, e)
        End Sub
    End Class

    ''' <summary>
    ''' This stub raises no events from its buttons, unlike the library's ButtonArray, which raises
    ''' Click among others.
    ''' </summary>
    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As Control)
            AddHandler CType(o, RadioButton).CheckedChanged, AddressOf OnCheckedChanged
        End Sub
        Protected Overrides Sub Unhook(ByVal o As Control)
            RemoveHandler CType(o, RadioButton).CheckedChanged, AddressOf OnCheckedChanged
        End Sub
        Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
