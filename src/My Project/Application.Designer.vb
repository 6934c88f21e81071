Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.MSSD_Data_converter.Form1
        End Sub
    End Class
End Namespace
