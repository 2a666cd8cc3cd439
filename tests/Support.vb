<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's own Form1 as My.Forms gives it and waits on its message loop, as a user does.
''' </summary>
Module Support

    Public ReadOnly Folder As String = Application.StartupPath

    ''' <summary>
    ''' Writes Settings.ini (none when settings is Nothing) and titlesdb.json beside the exe, then shows a
    ''' new default instance of Form1.
    ''' </summary>
    Function StartForm1(Optional settings As String = Nothing) As Form1
        Nintendo_Switch_Emulator_Cheats_Manager.My.MyProject.Forms.Form1 = Nothing
        File.Delete(Path.Combine(Folder, "Settings.ini"))
        If settings IsNot Nothing Then File.WriteAllText(Path.Combine(Folder, "Settings.ini"), settings)
        File.Copy(Path.Combine(Folder, "../../../../stubs/data/titlesdb.json"), Path.Combine(Folder, "titlesdb.json"), True)
        Dim main As Form1 = Nintendo_Switch_Emulator_Cheats_Manager.My.MyProject.Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' A value of the Settings.ini that the program wrote.
    ''' </summary>
    Function Saved(section As String, key As String) As String
        Dim settings As New IniFile
        settings.Load(Path.Combine(Folder, "Settings.ini"), False)
        Return settings.GetKeyValue(section, key)
    End Function

    Sub WaitFor(condition As Func(Of Boolean))
        Dim deadline As Date = Now.AddSeconds(30)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(condition(), "timed out: " & String.Join(" | ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Text)))
    End Sub

    ''' <summary>
    ''' Runs answer on the next modal dialog (a message box or Form2) that is not open yet, once it is shown.
    ''' </summary>
    Sub WhenDialogShows(answer As Action(Of Form))
        Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not open.Contains(f))
                                   If dialog IsNot Nothing Then
                                       timer.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
    End Sub

End Module

Module Events

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as Windows Forms does for a user's key or click.
    ''' </summary>
    Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' The text of a message box under Mono, whose form keeps it in a private field.
    ''' </summary>
    Function MessageText(dialog As Form) As String
        Return dialog.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog)
    End Function

End Module
