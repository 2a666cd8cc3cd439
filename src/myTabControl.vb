''' <summary>
''' A TabControl drawn in the dark colours of myComboBox. SelectedTabPageChange is raised each time
''' another page is selected.
''' </summary>
Public Class myTabControl : Inherits TabControl

    Public Event SelectedTabPageChange As SelectedTabPageChangeEventHandler

    Dim BackBrush As Brush = New SolidBrush(Color.FromArgb(49, 54, 59))
    Dim SelectedBrush As Brush = New SolidBrush(Color.FromArgb(35, 38, 41))

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            BackBrush.Dispose()
            SelectedBrush.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        RaiseEvent SelectedTabPageChange(Me, New TabPageChangeEventArgs)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.FillRectangle(BackBrush, ClientRectangle)
        For i = 0 To TabCount - 1
            Dim RectTab As Rectangle = GetTabRect(i)
            e.Graphics.FillRectangle(If(i = SelectedIndex, SelectedBrush, BackBrush), RectTab)
            TextRenderer.DrawText(e.Graphics, TabPages(i).Text, Font, RectTab, Color.White)
        Next
    End Sub

End Class
