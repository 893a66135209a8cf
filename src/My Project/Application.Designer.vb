Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GM_Tool.frmMain
        End Sub

    End Class

End Namespace
