Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CWS2FWS変換君3.Form1
        End Sub
    End Class
End Namespace
