''' <summary>
''' Edits Model_Polygon_Vertex_Boundary_Point_y through ten check boxes. Load fills them with
''' Show_Boundary_Entries, and Button1 gives them back with Apply_Boundary_Entries, together with
''' the form itself.
''' </summary>
Public Class Boundary_and_Force_Fix_Point_y_Freedom

    Private Sub Boundary_and_Force_Fix_Point_y_Freedom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show_Boundary_Entries(Entries(), Model_Polygon_Vertex_Boundary_Point_y)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Apply_Boundary_Entries(Me, Entries(), Model_Polygon_Vertex_Boundary_Point_y)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Button2 closes the form and applies nothing.
        Me.Close()
    End Sub

    ' Entry i stands for vertex or edge i.
    Private Function Entries() As Control()
        ' The array position is the index that both helper calls receive, so reordering the list
        ' moves entries between vertices.
        Return {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10}
    End Function

End Class
