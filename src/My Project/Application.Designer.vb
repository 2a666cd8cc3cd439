Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Nintendo_Switch_Emulator_Cheats_Manager.Form1
        End Sub

    End Class

End Namespace
