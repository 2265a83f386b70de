Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.JB2008Z.StartMDI続編
        End Sub

    End Class

End Namespace
