''' <summary>
''' Picks Mesh_Precision, the level 1 (coarse) to 10 (fine) that Module_Mesh_Generator turns into
''' Size_Mesh.
''' </summary>
Public Class Set_Mesh_Size

    Private Sub Set_Mesh_Size_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TrackBar1.Value = Mesh_Precision
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Mesh_Precision = TrackBar1.Value
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf & "Mesh size level set to" & Str(Mesh_Precision) & "."
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
