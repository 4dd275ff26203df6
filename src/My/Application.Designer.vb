Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            MainForm = Global.IxdeRen.Form1
        End Sub
    End Class
End Namespace
