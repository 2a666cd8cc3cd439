' Builds cheat entries at runtime inside Panel1. addPanel adds a colored child panel, and addField
' looks for a child panel named "plcheat" plus an index and fills it with a checkbox and a
' multiline text box. Each checkbox holds a URL in its Tag, and CHKB_CheckedChanged keeps
' selectedCheats in step with which boxes are checked. A panel with the matching name must already
' exist when addField runs, or addField adds nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Overloads Function addPanel(NameOfPanel As String, Width As Integer, Height As Integer, LocationX As Integer, LocationY As Integer, color As String)  'cheat box
        Dim dynamicPanel As New Panel
        dynamicPanel.Name = NameOfPanel
        dynamicPanel.Size = New Size(Width, Height)
        dynamicPanel.Location = New Point(LocationX, LocationY)
        dynamicPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ' Only the exact value "White" picks the darker color; any other value, including empty,
        ' gives the lighter one.
        If color = "White" Then
            dynamicPanel.BackColor = Drawing.Color.FromArgb(35, 38, 41)
        Else
            dynamicPanel.BackColor = Drawing.Color.FromArgb(49, 54, 59)
        End If
        Panel1.Controls.Add(dynamicPanel)
        Return Nothing
    End Function

    Private Sub CHKB_CheckedChanged(sender As Object, e As EventArgs)
        Dim cbx As CheckBox = DirectCast(sender, CheckBox)
        ' A Tag without "/game/" cannot stay checked. Unchecking it runs this handler again, and
        ' that second call exits here too, so selectedCheats is never touched for such a Tag.
        If cbx.Tag.IndexOf("/game/") < 0 Then
            cbx.Checked = False
            Exit Sub
        End If

        If cbx.Checked Then
            ' The ContainsKey guard keeps Add from throwing on a duplicate URL.
            If Not selectedCheats.ContainsKey(cbx.Tag) Then
                Debug.WriteLine(cbx.Tag)
                selectedCheats.Add(cbx.Tag, "")
            End If
        Else
            If selectedCheats.ContainsKey(cbx.Tag) Then
                selectedCheats.Remove(cbx.Tag)
            End If
        End If
    End Sub

    Public Overloads Function addField(NameOfField As String, TextOfField As String, Width As Integer, Height As Integer, LocationX As Integer, LocationY As Integer, ro As Integer, i As Integer, Optional url As String = "", Optional checked As Boolean = False) ' cheat content field
        For Each _panel As Control In Panel1.Controls
            If TypeOf _panel Is Panel Then
                Dim newPanel = CType(_panel, Panel)
                ' For example, i = 3 matches only a panel named "plcheat3".
                If _panel.Name.Equals("plcheat" + i.ToString) Then
                    Dim chkb As New CheckBox
                    chkb.Name = "chk" + NameOfField
                    chkb.Text = "Select to Import"
                    chkb.AutoSize = True
                    chkb.Tag = url
                    ' The checkbox sits 10 px above LocationY and the text box 15 px below it.
                    ' With LocationY = 20, they land at 10 and 35.
                    chkb.Location = New Point(LocationX, LocationY - 10)
                    AddHandler chkb.CheckedChanged, AddressOf CHKB_CheckedChanged
                    newPanel.Controls.Add(chkb)
                    ' Checked is set after the handler is attached, so passing True registers the
                    ' URL at once.
                    chkb.Checked = checked
                    Dim field As New TextBox
                    field.Name = NameOfField
                    field.Size = New Size(Width, Height)
                    field.Location = New Point(LocationX, LocationY + 15)
                    field.Text = TextOfField
                    field.Multiline = True
                    field.ScrollBars = ScrollBars.Both
                    field.BorderStyle = BorderStyle.None
                    ' Only ro = 0 makes the text read-only; any other value leaves it editable.
                    If (ro = 0) Then
                        field.ReadOnly = True
                    End If
                    newPanel.Controls.Add(field)
                End If
            End If
        Next
        Return Nothing
    End Function
End Class
