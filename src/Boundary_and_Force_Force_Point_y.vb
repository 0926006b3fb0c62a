''' <summary>
''' Edits Model_Polygon_Vertex_Boundary_Point_Force_y with ten text boxes. Load calls
''' Show_Boundary_Entries with the boxes and the array. Button1 calls Apply_Boundary_Entries with
''' the form, the boxes and the array.
''' </summary>
Public Class Boundary_and_Force_Force_Point_y

    Private Sub Boundary_and_Force_Force_Point_y_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show_Boundary_Entries(Entries(), Model_Polygon_Vertex_Boundary_Point_Force_y)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Apply_Boundary_Entries(Me, Entries(), Model_Polygon_Vertex_Boundary_Point_Force_y)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Button2 closes without calling Apply_Boundary_Entries.
        Me.Close()
    End Sub

    ' Entry i stands for vertex or edge i.
    Private Function Entries() As Control()
        ' Load and Button1 share this list, so both use the same box for each index.
        Return {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

End Class
