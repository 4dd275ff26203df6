' Lets the user browse for an Access .mdb file and saves its path to the datenbank setting.
' Button1 only becomes usable once the chosen file exists, and the form cannot close without a
' valid saved path unless the user agrees to end the whole program.
Namespace Reservierung_JallaDor
Public Class KeineDatenbankform
    Private Sub KeineDatenbankform_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub suchbtn_Click(sender As Object, e As EventArgs) Handles suchbtn.Click

        OpenFileDialog1.Filter = "Access files (*.mdb)|*.mdb"

        ' Clearing the name means a cancelled dialog yields an empty path, which disables Button1
        ' instead of keeping an earlier selection.
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.ShowDialog()

        TextBox1.Text = OpenFileDialog1.FileName

        If My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Settings.datenbank = TextBox1.Text
        My.Settings.Save()
        ' Closing triggers the Closing check, which now tests the path just saved.
        Close()
    End Sub

    Private Sub KeineDatenbankform_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If My.Computer.FileSystem.FileExists(My.Settings.datenbank) Then
        Else
            Dim result = MessageBox.Show("Es wurde keine Datenbank ausgewählt und das Programm wird geschlossen. Bist du dir sicher?", "Beenden", MessageBoxButtons.YesNo)
            If result = DialogResult.No Then
                ' Answering No keeps the form open; Yes ends the entire application.
                e.Cancel = True
            Else
                End
            End If
        End If
    End Sub

End Class
End Namespace
