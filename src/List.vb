''' <summary>
''' Shows the keywords file Name_Control_File; Save writes the edited text back to it.
''' </summary>
Public Class List

    Private Sub List_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = IO.File.ReadAllText(Name_Control_File)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Content_Keywords_file = TextBox1.Text
        IO.File.WriteAllText(Name_Control_File, Content_Keywords_file)
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf & "Keywords file saved: " & Name_Control_File
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
