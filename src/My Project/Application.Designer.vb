Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Legacy.formLegacy
        End Sub

    End Class

End Namespace
