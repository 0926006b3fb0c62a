''' <summary>
''' Sets Post_Step, the step whose .disn_ and .strn_ result files the result plots read.
''' </summary>
Public Class Set_Post_Num

    Private Sub Set_Post_Num_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = Str(Post_Step)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Post_Step = CInt(Trim(TextBox1.Text))
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf & "Post step number set to" & Str(Post_Step) & "."
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
