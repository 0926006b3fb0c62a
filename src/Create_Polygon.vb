''' <summary>
''' A dialog for entering a polygon of 3 to 10 vertices as "x,y" text and storing it in the shared
''' Model_Polygon_Vertex array and num_Model_Polygon_Vertex. Load fills the count box and all ten
''' vertex boxes from that shared state. Any change to the count, typed or made with the step
''' buttons, goes through TextChanged, which clamps it to 3..10 and enables only the first n boxes
''' and labels. Apply parses the boxes, calls Tool_Check_Polygon, and only when Key_Polygon is not
''' -1 does it compute the shared extents and Area_Polygon, redraw through Gra and
''' GUI_Window_PLOT_Model, and enable main-form commands. The check must run after the vertices are
''' stored, because every later step reads them from the shared array.
''' </summary>
Public Class Create_Polygon

    ''' <summary>
    ''' Closes without reading any box, so the shared vertex array, the count and the main form keep
    ''' their previous state.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Apply runs one fixed sequence: parse the boxes into the shared array, write the parsed
    ''' values back to the boxes, run the polygon check, then find extents, compute area, plot,
    ''' enable tools and set the project flags. Each step after the check is guarded by the same
    ''' Key_Polygon test.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '==============================================================================
        '数据转移
        num_Model_Polygon_Vertex = Me.TextBox1.Text


        ' split_string is reused for each box. Element 0 becomes x and element 1 becomes y, and
        ' anything after a second comma is ignored, so "1,2,3" stores x 1 and y 2.
        Dim split_string() As String


        ' Every one of the ten boxes is parsed, including disabled ones beyond the vertex count,
        ' so each must hold a comma with a number CDbl accepts on both sides. Text without a comma
        ' leaves split_string with one element, and index 1 then raises an exception.
        split_string = Split(Trim(Vertex1_TextBox.Text), ",")
        ' The first index is the 1-based vertex number and the second picks the coordinate, 1 for
        ' x and 2 for y. For example, "3.5, -2" stores 3.5 in (1,1) and -2 in (1,2).
        Model_Polygon_Vertex(1, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(1, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex2_TextBox.Text), ",")
        Model_Polygon_Vertex(2, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(2, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex3_TextBox.Text), ",")
        Model_Polygon_Vertex(3, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(3, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex4_TextBox.Text), ",")
        Model_Polygon_Vertex(4, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(4, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex5_TextBox.Text), ",")
        Model_Polygon_Vertex(5, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(5, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex6_TextBox.Text), ",")
        Model_Polygon_Vertex(6, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(6, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex7_TextBox.Text), ",")
        Model_Polygon_Vertex(7, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(7, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex8_TextBox.Text), ",")
        Model_Polygon_Vertex(8, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(8, 2) = CDbl(split_string(1))


        split_string = Split(Trim(Vertex9_TextBox.Text), ",")
        Model_Polygon_Vertex(9, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(9, 2) = CDbl(split_string(1))

        split_string = Split(Trim(Vertex10_TextBox.Text), ",")
        Model_Polygon_Vertex(10, 1) = CDbl(split_string(0))
        Model_Polygon_Vertex(10, 2) = CDbl(split_string(1))
        '2013-11-18:数据转移完成
        '==============================================================================



        '===================================================================================
        '点座标输入完毕，进行一些简单的测试
        Vertex1_TextBox.Text = Str(Model_Polygon_Vertex(1, 1)) + "," + Str(Model_Polygon_Vertex(1, 2))
        ' Str always writes a period as the decimal mark and puts a leading space before
        ' non-negative numbers, so 3.5 and -2 come back as " 3.5,-2". Trim and CDbl accept that
        ' text on the next Apply.
        Vertex2_TextBox.Text = Str(Model_Polygon_Vertex(2, 1)) + "," + Str(Model_Polygon_Vertex(2, 2))
        ' Writing back happens before the check, so after a failed check the boxes show the values
        ' that were actually stored, not the raw typed text.
        Vertex3_TextBox.Text = Str(Model_Polygon_Vertex(3, 1)) + "," + Str(Model_Polygon_Vertex(3, 2))
        Vertex4_TextBox.Text = Str(Model_Polygon_Vertex(4, 1)) + "," + Str(Model_Polygon_Vertex(4, 2))
        Vertex5_TextBox.Text = Str(Model_Polygon_Vertex(5, 1)) + "," + Str(Model_Polygon_Vertex(5, 2))
        Vertex6_TextBox.Text = Str(Model_Polygon_Vertex(6, 1)) + "," + Str(Model_Polygon_Vertex(6, 2))
        Vertex7_TextBox.Text = Str(Model_Polygon_Vertex(7, 1)) + "," + Str(Model_Polygon_Vertex(7, 2))
        Vertex8_TextBox.Text = Str(Model_Polygon_Vertex(8, 1)) + "," + Str(Model_Polygon_Vertex(8, 2))
        Vertex9_TextBox.Text = Str(Model_Polygon_Vertex(9, 1)) + "," + Str(Model_Polygon_Vertex(9, 2))
        Vertex10_TextBox.Text = Str(Model_Polygon_Vertex(10, 1)) + "," + Str(Model_Polygon_Vertex(10, 2))

        ' As a local Integer it starts at 0. After Tool_Check_Polygon the later blocks compare it
        ' only with -1, so any other value lets them run.
        Dim Key_Polygon As Integer
        ' The check is made here, after every vertex is in the shared array and the count has been
        ' stored from TextBox1.
        Call Tool_Check_Polygon(Key_Polygon)


        ' Me.Close does not leave this handler, so the steps below still run. Each of them repeats
        ' the Key_Polygon test, so nothing is measured, drawn or unlocked for a shape the check
        ' marks with -1.
        If Key_Polygon <> -1 Then
            ' With -1 the dialog stays open, and the boxes still hold the normalised text, so the
            ' user can correct a vertex and press Apply again.
            Me.Close()
        End If

        '===================================================================================
        '获取最大座标值和最小座标值

        Max_X_Coor = Model_Polygon_Vertex(1, 1)
        ' Seeding happens before the Key_Polygon test, so after a failed check all four shared
        ' extents hold vertex 1's coordinates.
        Max_Y_Coor = Model_Polygon_Vertex(1, 2)
        Min_X_Coor = Model_Polygon_Vertex(1, 1)
        Min_Y_Coor = Model_Polygon_Vertex(1, 2)


        ' The extents start at the first vertex. For example, x values from 2 to 5 give
        ' Min_X_Coor 2 and Max_X_Coor 5.
        If Key_Polygon <> -1 Then
            ' Only the first num_Model_Polygon_Vertex vertices count here, although all ten were
            ' read above.
            For i = 1 To num_Model_Polygon_Vertex
                ' The four tests are independent. One vertex can move an x bound and a y bound in
                ' the same pass, and vertex 1 changes nothing because it is the seed.
                If Model_Polygon_Vertex(i, 1) > Max_X_Coor Then
                    Max_X_Coor = Model_Polygon_Vertex(i, 1)
                End If
                If Model_Polygon_Vertex(i, 1) < Min_X_Coor Then
                    Min_X_Coor = Model_Polygon_Vertex(i, 1)
                End If
                If Model_Polygon_Vertex(i, 2) > Max_Y_Coor Then
                    Max_Y_Coor = Model_Polygon_Vertex(i, 2)
                End If
                If Model_Polygon_Vertex(i, 2) < Min_Y_Coor Then
                    Min_Y_Coor = Model_Polygon_Vertex(i, 2)
                End If
            Next
        End If


        '==============================================================================
        '计算面积
        If Key_Polygon <> -1 Then
            ' The arrays run from 0 to n. Index 0 stays unused so the 1-based vertex numbering of
            ' Model_Polygon_Vertex carries over.
            Dim X_Polygon(num_Model_Polygon_Vertex) As Double
            Dim Y_Polygon(num_Model_Polygon_Vertex) As Double
            ' Only vertices 1 to n are copied, so the stored values of boxes above the count never
            ' reach the area calculation.
            For i = 1 To num_Model_Polygon_Vertex
                X_Polygon(i) = Model_Polygon_Vertex(i, 1)
                Y_Polygon(i) = Model_Polygon_Vertex(i, 2)
            Next
            ' Receives the two coordinate arrays, the vertex count and the shared Area_Polygon, in
            ' that order.
            Call Tool_Area_Polygon(X_Polygon, Y_Polygon, num_Model_Polygon_Vertex, Area_Polygon)
        End If
        '==============================================================================


        '==============================================================================
        '绘图
        If Key_Polygon <> -1 Then

            ' Zoom and both pan offsets are set to zero before plotting, so zoom or panning from
            ' an earlier model does not carry over to the new one.
            Zoom = 0
            Move_H = 0
            Move_V = 0

            ' Status messages are appended to the main form's text box after a CRLF, so earlier
            ' messages stay above them.
            MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Plotting model..."
            ' Clears the old picture with the background color before plotting, so the earlier
            ' model does not stay on screen.
            Gra.Clear(Color_BackGround)

            ' Called after the clear, with the freshly zeroed zoom and pan values.
            Call GUI_Window_PLOT_Model(Zoom, Move_H, Move_V)


            MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Plot done."

        End If
        '==============================================================================


        '==============================================================================
        If Key_Polygon <> -1 Then
            ' These commands on the main form are enabled only here, after an accepted polygon has
            ' been plotted. A rejected polygon leaves them unchanged.
            MainForm.ToolStripDropDown_Create_Crack.Enabled = True

            MainForm.ToolStripSplitButton_Meshing.Enabled = True

            MainForm.ToolStripButton_Move_Left.Enabled = True
            MainForm.ToolStripButton_Move_Right.Enabled = True
            MainForm.ToolStripButton_Move_Right.Enabled = True
            MainForm.ToolStripButton_Move_Up.Enabled = True
            MainForm.ToolStripButton_Move_Down.Enabled = True

            MainForm.PlotModelToolStripMenuItem.Enabled = True
            MainForm.ToolStripDropDown_Boundary_and_Force.Enabled = True

        End If
        '2013-12-19
        '==============================================================================

        If Key_Polygon <> -1 Then
            ' The project flags are set only after an accepted polygon.
            Key_New_Project = 1
            ' Both flags are set together and only on this path, after the area, plot and tool
            ' steps above have run.
            Key_New_Project_Model = 1
        End If
    End Sub

    ''' <summary>
    ''' Val gives 0 for empty or non-numeric text, so such text also becomes 3. Otherwise 5 becomes
    ''' 4. Each new Text raises TextChanged, which updates the enabled boxes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Keeps the count at 3 or more, the smallest polygon.
        If Val(TextBox1.Text) <= 3 Then
            TextBox1.Text = 3
        Else
            TextBox1.Text = Val(TextBox1.Text) - 1
        End If

    End Sub

    ''' <summary>
    ''' Non-numeric text gives Val 0, so the box first gets 1 and TextChanged then raises it to 3. A
    ''' count of 7 becomes 8, and 10 stays 10.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Ten is the ceiling because the dialog has only ten vertex boxes.
        If Val(TextBox1.Text) >= 10 Then
            TextBox1.Text = 10
        Else
            TextBox1.Text = Val(TextBox1.Text) + 1
        End If

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Vertex1_TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vertex1_TextBox.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Setting Text here raises TextChanged again with the clamped value, which then passes
        ' both tests. Empty or non-numeric text, as while a new count is typed, changes nothing.
        If Not IsNumeric(TextBox1.Text) Then Exit Sub
        ' CInt rounds, so text such as 4.6 counts as 5 in every test below while the box keeps the
        ' text 4.6. After these two clamps the rounded value is always a whole number from 3 to
        ' 10.
        If CInt(TextBox1.Text) <= 3 Then
            TextBox1.Text = 3
        End If

        If CInt(TextBox1.Text) >= 10 Then
            TextBox1.Text = 10
        End If

        ' All ten boxes are disabled first and only the first n are enabled again, so lowering the
        ' count also greys out the boxes above it.
        Vertex1_TextBox.Enabled = False
        Vertex2_TextBox.Enabled = False
        Vertex3_TextBox.Enabled = False
        Vertex4_TextBox.Enabled = False
        Vertex5_TextBox.Enabled = False
        Vertex6_TextBox.Enabled = False
        Vertex7_TextBox.Enabled = False
        Vertex8_TextBox.Enabled = False
        Vertex9_TextBox.Enabled = False
        Vertex10_TextBox.Enabled = False

        Vertex1_Label.Enabled = False
        Vertex2_Label.Enabled = False
        Vertex3_Label.Enabled = False
        Vertex4_Label.Enabled = False
        Vertex5_Label.Enabled = False
        Vertex6_Label.Enabled = False
        Vertex7_Label.Enabled = False
        Vertex8_Label.Enabled = False
        Vertex9_Label.Enabled = False
        Vertex10_Label.Enabled = False

        ' Because the rounded count lies in 3..10, exactly one of the eight blocks below matches.
        ' For example, 6 re-enables boxes and labels 1 to 6 and leaves 7 to 10 disabled.
        If CInt(TextBox1.Text) = 3 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True

        End If

        If CInt(TextBox1.Text) = 4 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
        End If

        If CInt(TextBox1.Text) = 5 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
        End If

        If CInt(TextBox1.Text) = 6 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True
            Vertex6_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
            Vertex6_Label.Enabled = True
        End If

        If CInt(TextBox1.Text) = 7 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True
            Vertex6_TextBox.Enabled = True
            Vertex7_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
            Vertex6_Label.Enabled = True
            Vertex7_Label.Enabled = True

        End If

        If CInt(TextBox1.Text) = 8 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True
            Vertex6_TextBox.Enabled = True
            Vertex7_TextBox.Enabled = True
            Vertex8_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
            Vertex6_Label.Enabled = True
            Vertex7_Label.Enabled = True
            Vertex8_Label.Enabled = True
        End If

        If CInt(TextBox1.Text) = 9 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True
            Vertex6_TextBox.Enabled = True
            Vertex7_TextBox.Enabled = True
            Vertex8_TextBox.Enabled = True
            Vertex9_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
            Vertex6_Label.Enabled = True
            Vertex7_Label.Enabled = True
            Vertex8_Label.Enabled = True
            Vertex9_Label.Enabled = True
        End If

        If CInt(TextBox1.Text) = 10 Then
            Vertex1_TextBox.Enabled = True
            Vertex2_TextBox.Enabled = True
            Vertex3_TextBox.Enabled = True
            Vertex4_TextBox.Enabled = True
            Vertex5_TextBox.Enabled = True
            Vertex6_TextBox.Enabled = True
            Vertex7_TextBox.Enabled = True
            Vertex8_TextBox.Enabled = True
            Vertex9_TextBox.Enabled = True
            Vertex10_TextBox.Enabled = True

            Vertex1_Label.Enabled = True
            Vertex2_Label.Enabled = True
            Vertex3_Label.Enabled = True
            Vertex4_Label.Enabled = True
            Vertex5_Label.Enabled = True
            Vertex6_Label.Enabled = True
            Vertex7_Label.Enabled = True
            Vertex8_Label.Enabled = True
            Vertex9_Label.Enabled = True
            Vertex10_Label.Enabled = True
        End If

    End Sub

    Private Sub Create_Polygon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Str gives " 4" with a leading space. The TextChanged handler's CInt accepts it and
        ' enables the matching boxes.
        TextBox1.Text = Str(num_Model_Polygon_Vertex)
        ' Fills all ten boxes from the stored vertices, since Apply parses every box whatever the
        ' vertex count.
        Vertex1_TextBox.Text = Str(Model_Polygon_Vertex(1, 1)) + "," + Str(Model_Polygon_Vertex(1, 2))
        ' Each box gets the Str form of both coordinates, so an untouched array entry of 0,0 shows
        ' as " 0, 0" and still parses on Apply.
        Vertex2_TextBox.Text = Str(Model_Polygon_Vertex(2, 1)) + "," + Str(Model_Polygon_Vertex(2, 2))
        Vertex3_TextBox.Text = Str(Model_Polygon_Vertex(3, 1)) + "," + Str(Model_Polygon_Vertex(3, 2))
        Vertex4_TextBox.Text = Str(Model_Polygon_Vertex(4, 1)) + "," + Str(Model_Polygon_Vertex(4, 2))
        Vertex5_TextBox.Text = Str(Model_Polygon_Vertex(5, 1)) + "," + Str(Model_Polygon_Vertex(5, 2))
        Vertex6_TextBox.Text = Str(Model_Polygon_Vertex(6, 1)) + "," + Str(Model_Polygon_Vertex(6, 2))
        Vertex7_TextBox.Text = Str(Model_Polygon_Vertex(7, 1)) + "," + Str(Model_Polygon_Vertex(7, 2))
        Vertex8_TextBox.Text = Str(Model_Polygon_Vertex(8, 1)) + "," + Str(Model_Polygon_Vertex(8, 2))
        Vertex9_TextBox.Text = Str(Model_Polygon_Vertex(9, 1)) + "," + Str(Model_Polygon_Vertex(9, 2))
        Vertex10_TextBox.Text = Str(Model_Polygon_Vertex(10, 1)) + "," + Str(Model_Polygon_Vertex(10, 2))
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
