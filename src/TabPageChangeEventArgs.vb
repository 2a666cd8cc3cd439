''' <summary>
''' Handlers receive the sender and the tab page change arguments.
''' </summary>
Public Delegate Sub SelectedTabPageChangeEventHandler(ByVal sender As Object, ByVal e As TabPageChangeEventArgs)

''' <summary>
''' The arguments of myTabControl's SelectedTabPageChange event.
''' </summary>
Public Class TabPageChangeEventArgs
    Inherits EventArgs
End Class
