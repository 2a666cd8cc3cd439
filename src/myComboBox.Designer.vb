Partial Class myComboBox
    Inherits System.Windows.Forms.ComboBox

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
            BorderRec.Dispose()
            BorderBrush.Dispose()
            ArrowBrush.Dispose()
            DropButtonBrush.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New ComponentModel.Container()
    End Sub

End Class
