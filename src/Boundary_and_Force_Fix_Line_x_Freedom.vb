''' <summary>
''' A dialog form that edits the shared array Model_Polygon_Vertex_Boundary_Line_x, indices 1 to 10,
''' through ten checkboxes, one per polygon vertex. On load it enables only as many boxes as
''' num_Model_Polygon_Vertex and fills every box from the array. Button1 copies all ten box states
''' back into the array, closes the form, redraws the model and rewrites the boundary and force
''' files. Button2 closes without touching the array. Index 0 of the array is never read or written
''' here, so the array needs at least eleven elements.
''' </summary>
Public Class Boundary_and_Force_Fix_Line_x_Freedom
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Each CheckState enum value is stored as is, so an indeterminate box is saved as its own
        ' value, not folded into checked or unchecked. All ten entries are written, including
        ' those of disabled boxes, which just write back what load put there.
        Model_Polygon_Vertex_Boundary_Line_x(1) = CheckBox1.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(2) = CheckBox2.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(3) = CheckBox3.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(4) = CheckBox4.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(5) = CheckBox5.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(6) = CheckBox6.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(7) = CheckBox7.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(8) = CheckBox8.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(9) = CheckBox9.CheckState
        Model_Polygon_Vertex_Boundary_Line_x(10) = CheckBox10.CheckState

        ' Closing the form does not end this handler, so the clear, redraw and file writing below
        ' still run after the dialog closes.
        Me.Close()
        ' The surface is cleared to the background colour before redrawing so the old drawing does
        ' not remain under the new one.
        Gra.Clear(Color_BackGround)

        ' The model is redrawn with the current zoom and pan offsets, after the array has already
        ' been updated above.
        GUI_Window_PLOT_Model(Zoom, Move_H, Move_V)

        ' The files are rebuilt from Data_Full_File_name only after the array holds the new
        ' states.
        Create_Boundary_and_Force_Files_for_New_Project(Data_Full_File_name)

    End Sub

    ''' <summary>
    ''' Runs before the form is shown.
    ''' </summary>
    Private Sub Boundary_and_Force_Fix_Line_x_Freedom_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' All boxes start disabled, so any vertex count other than 3 to 10 leaves every box
        ' disabled.
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        CheckBox5.Enabled = False
        CheckBox6.Enabled = False
        CheckBox7.Enabled = False
        CheckBox8.Enabled = False
        CheckBox9.Enabled = False
        CheckBox10.Enabled = False

        ' Each block enables the first N boxes for a vertex count of N. With 5 vertices, only the
        ' block at N = 5 matches and boxes 1 to 5 are enabled, while 6 to 10 stay disabled.
        If num_Model_Polygon_Vertex = 3 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 3 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 3 Then CheckBox3.Enabled = True

        If num_Model_Polygon_Vertex = 4 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 4 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 4 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 4 Then CheckBox4.Enabled = True

        If num_Model_Polygon_Vertex = 5 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 5 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 5 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 5 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 5 Then CheckBox5.Enabled = True

        If num_Model_Polygon_Vertex = 6 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 6 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 6 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 6 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 6 Then CheckBox5.Enabled = True
        If num_Model_Polygon_Vertex = 6 Then CheckBox6.Enabled = True

        If num_Model_Polygon_Vertex = 7 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox5.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox6.Enabled = True
        If num_Model_Polygon_Vertex = 7 Then CheckBox7.Enabled = True


        If num_Model_Polygon_Vertex = 8 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox5.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox6.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox7.Enabled = True
        If num_Model_Polygon_Vertex = 8 Then CheckBox8.Enabled = True

        If num_Model_Polygon_Vertex = 9 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox5.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox6.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox7.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox8.Enabled = True
        If num_Model_Polygon_Vertex = 9 Then CheckBox9.Enabled = True

        If num_Model_Polygon_Vertex = 10 Then CheckBox1.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox2.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox3.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox4.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox5.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox6.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox7.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox8.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox9.Enabled = True
        If num_Model_Polygon_Vertex = 10 Then CheckBox10.Enabled = True


        ' Every box is filled from the array, including disabled ones. With 4 vertices, boxes 5 to
        ' 10 still show entries 5 to 10, and Button1 writes those values back unchanged.
        CheckBox1.CheckState = Model_Polygon_Vertex_Boundary_Line_x(1)
        CheckBox2.CheckState = Model_Polygon_Vertex_Boundary_Line_x(2)
        CheckBox3.CheckState = Model_Polygon_Vertex_Boundary_Line_x(3)
        CheckBox4.CheckState = Model_Polygon_Vertex_Boundary_Line_x(4)
        CheckBox5.CheckState = Model_Polygon_Vertex_Boundary_Line_x(5)
        CheckBox6.CheckState = Model_Polygon_Vertex_Boundary_Line_x(6)
        CheckBox7.CheckState = Model_Polygon_Vertex_Boundary_Line_x(7)
        CheckBox8.CheckState = Model_Polygon_Vertex_Boundary_Line_x(8)
        CheckBox9.CheckState = Model_Polygon_Vertex_Boundary_Line_x(9)
        CheckBox10.CheckState = Model_Polygon_Vertex_Boundary_Line_x(10)


        ' The files are also written when the form opens, from the array as it stood before any
        ' edit, so they are rewritten even if the dialog is then cancelled.
        Create_Boundary_and_Force_Files_for_New_Project(Data_Full_File_name)

    End Sub

    ''' <summary>
    ''' Closes without copying the checkboxes, so any changes made in the dialog are discarded and
    ''' the array keeps its previous values.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
