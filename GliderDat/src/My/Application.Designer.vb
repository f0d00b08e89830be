Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GliderDat.Main
        End Sub

    End Class

End Namespace
