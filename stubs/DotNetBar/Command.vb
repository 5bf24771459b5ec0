' Stand-in for DevComponents DotNetBar: the Command component that bar items are bound to.

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A command that bar items are bound to through their Command property. A bound item runs
    ''' the command (raises Executed with the item as sender) after its own state has changed.
    ''' Checked, Enabled, Text and SetValue pass on to every bound item.
    ''' </summary>
    Public Class Command
        Inherits Component

        Private ReadOnly _items As New List(Of ToolStripItem)
        Private _checked As Boolean
        Private _enabled As Boolean = True
        Private _text As String = ""
        ' True while the command itself sets state on its items, so that the items' change
        ' notifications do not run the command again.
        Private _pushing As Boolean
        Private _disposed As Boolean

        Public Event Executed As EventHandler

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name As String = ""

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                Push(Sub(item) SetItemChecked(item, value))
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Push(Sub(item) item.Enabled = value)
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Push(Sub(item) item.Text = value)
            End Set
        End Property

        ''' <summary>Sets the named property on every bound item that has it, without running the command.</summary>
        Public Sub SetValue(propertyName As String, value As Object)
            Push(Sub(item)
                     Dim prop = item.GetType().GetProperty(propertyName)
                     If prop IsNot Nothing AndAlso prop.CanWrite Then
                         prop.SetValue(item, Convert.ChangeType(value, prop.PropertyType), Nothing)
                     End If
                 End Sub)
        End Sub

        ''' <summary>Raises Executed with the command as sender.</summary>
        Public Sub Execute()
            RaiseEvent Executed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Binds an item; the item takes the command's Checked and Enabled state.</summary>
        Friend Sub Attach(item As ToolStripItem)
            If _items.Contains(item) Then Return
            _items.Add(item)
            Dim button = TryCast(item, ToolStripButton)
            If button IsNot Nothing Then AddHandler button.CheckedChanged, AddressOf ItemCheckedChanged
            Quietly(Sub()
                        SetItemChecked(item, _checked)
                        item.Enabled = _enabled
                    End Sub)
        End Sub

        ''' <summary>An item's Command setter: moves the item from its old command to the new one.</summary>
        Friend Shared Sub Rebind(item As ToolStripItem, ByRef current As Command, value As Command)
            If current IsNot Nothing Then current.Detach(item)
            current = value
            If value IsNot Nothing Then value.Attach(item)
        End Sub

        Friend Sub Detach(item As ToolStripItem)
            _items.Remove(item)
            Dim button = TryCast(item, ToolStripButton)
            If button IsNot Nothing Then RemoveHandler button.CheckedChanged, AddressOf ItemCheckedChanged
        End Sub

        ''' <summary>Called by a bound item after its state changed, by the user or in code.</summary>
        Friend Sub Run(item As ToolStripItem)
            If _pushing OrElse _disposed Then Return
            RaiseEvent Executed(item, EventArgs.Empty)
        End Sub

        ' A bound item that was checked or unchecked gives its state to the command and so to the
        ' other bound items.
        Private Sub ItemCheckedChanged(sender As Object, e As EventArgs)
            If _pushing Then Return
            Dim source = DirectCast(sender, ToolStripButton)
            _checked = source.Checked
            Push(Sub(item)
                     If item IsNot source Then SetItemChecked(item, _checked)
                 End Sub)
        End Sub

        ' Applies the action to every bound item, quietly.
        Private Sub Push(action As Action(Of ToolStripItem))
            Quietly(Sub()
                        For Each item In _items.ToArray()
                            action(item)
                        Next
                    End Sub)
        End Sub

        ' Runs the action with the items' change notifications ignored.
        Private Sub Quietly(action As Action)
            Dim wasPushing = _pushing
            _pushing = True
            Try
                action()
            Finally
                _pushing = wasPushing
            End Try
        End Sub

        Private Shared Sub SetItemChecked(item As ToolStripItem, value As Boolean)
            Dim button = TryCast(item, ToolStripButton)
            If button IsNot Nothing Then button.Checked = value
        End Sub

        ' A disposed command (its document was closed) no longer runs for items still bound to it.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each item In _items.ToArray()
                    Detach(item)
                Next
                _disposed = True
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
