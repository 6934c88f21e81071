Public Class NumDialog1
    Public file_number As Integer 'Number of files to write, set before ShowDialog'

    Private Sub NumDialog1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = file_number.ToString + " files will be written." + vbCrLf + "Continue?"
    End Sub
End Class
