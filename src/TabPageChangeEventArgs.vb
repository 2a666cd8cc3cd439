''' <summary>
''' Handlers receive the sender and the tab page change arguments.
''' </summary>
Public Delegate Sub SelectedTabPageChangeEventHandler(ByVal sender As Object, ByVal e As TabPageChangeEventArgs)
