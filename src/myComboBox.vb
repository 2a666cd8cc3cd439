''' <summary>
''' Paints a dark face over a ComboBox and completes typed text from its items. WndProc lets the
''' base control handle each message first, then on WM_PAINT draws the background, border, drop
''' button, text and arrow on top with a new Graphics object. KeyUp hands each key to
''' AutoComplete_KeyUp, which fills in the rest of the first matching item and selects the part that
''' was added.
''' </summary>
Public Class myComboBox : Inherits ComboBox
    Const WM_PAINT As Integer = 15

    Dim BorderRec As New Pen(Color.FromArgb(100, 100, 100), 2)
    Dim BorderBrush As Brush = New SolidBrush(Color.FromArgb(35, 38, 41))
    Dim ArrowBrush As Brush = New SolidBrush(Color.FromArgb(49, 54, 59))
    Dim DropButtonBrush As Brush = New SolidBrush(Color.FromArgb(49, 54, 59))

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base control paints first, so the custom drawing covers it.
        MyBase.WndProc(m)
        Select Case m.Msg
            Case WM_PAINT
                Dim G As Graphics = Me.CreateGraphics

                G.FillRectangle(BorderBrush, Me.ClientRectangle)
                G.DrawRectangle(BorderRec, Me.ClientRectangle)

                ' The button is 12 px wide and inset 3 px from the right, top and bottom edges; at
                ' Width 120 and Height 24 it starts at x 105 and is 18 px tall.
                Dim RectBtn As New Rectangle(Width - 15, 3, 12, Height - 6)

                G.FillRectangle(DropButtonBrush, RectBtn)

                If Enabled Then
                    TextRenderer.DrawText(G, Text, Font, New Point(0, 3), ForeColor)
                Else
                    TextRenderer.DrawText(G, Text, Font, New Point(0, 3), SystemColors.GrayText)
                End If

                Dim TrianglePath As New Drawing2D.GraphicsPath()

                Dim P1, P2, P3 As PointF

                ' At Width 120 and Height 24 the points are (107, 9.5), (114, 9.5) and (111, 13);
                ' FillPath closes them into a triangle.
                P1 = New PointF(Width - 13, (Height - 5) / 2)
                P2 = New PointF(Width - 6, (Height - 5) / 2)
                P3 = New PointF(Width - 9, (Height + 2) / 2)
                TrianglePath.AddLine(P1, P2)
                TrianglePath.AddLine(P2, P3)

                G.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                ' The brush is rebuilt on each paint, so the arrow shows the highlight text colour
                ' while the list is open and gray otherwise.
                ArrowBrush.Dispose()
                If DroppedDown Then
                    ArrowBrush = New SolidBrush(SystemColors.HighlightText)
                Else
                    ArrowBrush = New SolidBrush(Color.Gray)
                End If

                G.FillPath(ArrowBrush, TrianglePath)
                TrianglePath.Dispose()
                G.Dispose()
        End Select
    End Sub

    Private Sub myComboBox_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        AutoComplete_KeyUp(Me, e)
    End Sub

    Public Sub New()
        InitializeComponent()
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

#Region " Work for autocomplete items "
    Private Sub AutoComplete_KeyUp(cbo As ComboBox, e As KeyEventArgs)
        Select Case e.KeyCode
            ' Deletion and navigation keys are skipped, so a completed suffix the user erases is
            ' not added back.
            Case Keys.Back, Keys.ShiftKey, Keys.ControlKey
            Case Keys.End, Keys.Home, Keys.Left, Keys.Up, Keys.Right, Keys.Down, Keys.Delete
            Case Else
                Dim typedText As String = cbo.Text
                ' FindString matches a case-insensitive prefix and returns -1 if nothing matches.
                ' For example, typing "ap" with an item "Apple" gives "ap" plus "ple".
                Dim FoundItem = cbo.FindString(typedText)
                If FoundItem >= 0 Then
                    Dim txt As String = CStr(cbo.Items(FoundItem))
                    Dim surplus As String = txt.Substring(typedText.Length)
                    cbo.Text = typedText & surplus
                    ' Only the added suffix is selected, so the next keystroke replaces it.
                    cbo.SelectionStart = typedText.Length
                    cbo.SelectionLength = surplus.Length
                End If
        End Select
    End Sub
#End Region

End Class
