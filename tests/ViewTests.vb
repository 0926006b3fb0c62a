''' <summary>
''' Model, mesh and view jobs: polygon, model and mesh plots, zoom and moves, resize, screenshot,
''' settings, clear all and exit.
''' </summary>
Public Class ViewTests

    <Fact>
    Sub Create_polygon_measures_draws_and_unlocks_the_model()
        Gui.Run(
            Sub(Main)
                Main.CreateToolStripMenuItem.PerformClick()
                Dim Dialog As Create_Polygon = Gui.Dialog(Of Create_Polygon)()
                Dialog.Vertex2_TextBox.Text = "4,0"
                Dialog.Vertex3_TextBox.Text = "4,2"
                Dialog.Vertex4_TextBox.Text = "0,2"
                ' Vertex 1 keeps its default at the origin, as the area shows; with vertices 2 to
                ' 4 the shape is a 4 by 2 rectangle, so the area is 8 and the maxima are 4 and 2.
                Dialog.Button1.PerformClick()
                Assert.True(Dialog.IsDisposed)
                Assert.Equal(8.0, Area_Polygon)
                Assert.Equal(4.0, Max_X_Coor)
                Assert.Equal(2.0, Max_Y_Coor)
                ' Accepting draws the model, marked by Wind_Object 3, and unlocks meshing and the
                ' boundary and force drop-down.
                Assert.Equal(3, Wind_Object)
                Assert.True(Main.ToolStripSplitButton_Meshing.Enabled)
                Assert.True(Main.ToolStripDropDown_Boundary_and_Force.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub Create_polygon_with_coinciding_vertices_warns_and_unlocks_nothing()
        Gui.Run(
            Sub(Main)
                Main.CreateToolStripMenuItem.PerformClick()
                Dim Dialog As Create_Polygon = Gui.Dialog(Of Create_Polygon)()
                ' Moving vertex 3 onto vertex 2 at (3, 0) triggers the coincide warning; the
                ' dialog stays open and meshing stays locked.
                Dialog.Vertex3_TextBox.Text = "3,0"
                Dim Messages As List(Of String) = Gui.Answering(Sub() Dialog.Button1.PerformClick())
                Assert.Contains(Messages, Function(m) m.Contains("Vertex  2 and vertex  3 coincide"))
                Assert.False(Dialog.IsDisposed)
                Assert.False(Main.ToolStripSplitButton_Meshing.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub Create_polygon_Cancel_closes_the_dialog()
        Gui.Run(
            Sub(Main)
                Main.CreateToolStripMenuItem.PerformClick()
                Dim Dialog As Create_Polygon = Gui.Dialog(Of Create_Polygon)()
                Dialog.Vertex2_TextBox.Text = "4,0"
                ' Button2 cancels, so the typed vertex is dropped and vertex 2 keeps x = 3 from
                ' the default rectangle.
                Dialog.Button2.PerformClick()
                Assert.True(Dialog.IsDisposed)
                Assert.Equal(3.0, Model_Polygon_Vertex(2, 1))
            End Sub)
    End Sub

    <Fact>
    Sub Plot_model_and_plot_mesh_draw_the_model_and_the_mesh()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                ' Plot model fills the polygon in pale turquoise (Wind_Object 3); Plot mesh then
                ' draws cyan lines (Wind_Object 1); both plots are sampled near the window centre.
                Main.PlotModelToolStripMenuItem.PerformClick()
                Assert.Equal(3, Wind_Object)
                Assert.Contains(Drawing.Color.PaleTurquoise.ToArgb(), Gui.Colors_Near(Wind_Width \ 2, Wind_Hight \ 2))
                Main.ToolStripButton_Plot_mesh.PerformClick()
                Assert.Equal(1, Wind_Object)
                Assert.Contains(Drawing.Color.Cyan.ToArgb(), Gui.Colors_Near(Wind_Width \ 2, Wind_Hight \ 2))
            End Sub)
    End Sub

    <Fact>
    Sub A_model_away_from_the_origin_is_drawn_as_at_the_origin()
        Gui.Run(
            Sub(Main)
                Dim Fill As Integer = Drawing.Color.PaleTurquoise.ToArgb()
                Gui.Create_Polygon_Of(Main, "0,0", "3,0", "3,1", "0,1")
                ' Counting fill pixels on the middle row measures the drawn width; the 3 by 1
                ' model covers over half the row.
                Dim At_Origin As Integer = Gui.Row(Wind_Hight \ 2).FindAll(Function(c) c = Fill).Count
                Assert.True(At_Origin > Wind_Width \ 2)
                Gui.Create_Polygon_Of(Main, "1000,1000", "1003,1000", "1003,1001", "1000,1001")
                ' The same shape moved to (1000, 1000) fills the row to within 2 pixels, so the
                ' drawing is placed by the model's own extent and not by its absolute coordinates.
                Assert.InRange(Gui.Row(Wind_Hight \ 2).FindAll(Function(c) c = Fill).Count, At_Origin - 2, At_Origin + 2)
            End Sub)
    End Sub

    <Fact>
    Sub Zoom_and_moves_stay_within_five_steps_and_fit_resets_them()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Dim Row As Func(Of List(Of Integer)) = Function() Gui.Row(Wind_Hight \ 2)
                Dim Before As List(Of Integer) = Row()
                Main.ToolStripButton_Zoom_In.PerformClick()
                ' A single zoom step must change the middle row.
                Assert.NotEqual(Before, Row())
                ' Six rounds of clicks push the zoom and both moves past 5, and the extra click is
                ' held at the limit; left lowers Move_H and up raises Move_V.
                For k = 1 To 6
                    Main.ToolStripButton_Zoom_In.PerformClick()
                    Main.ToolStripButton_Move_Left.PerformClick()
                    Main.ToolStripButton_Move_Up.PerformClick()
                Next
                Assert.Equal({5, -5, 5}, {Zoom, Move_H, Move_V})
                ' Eleven opposite clicks cover the 10 steps from 5 to -5, and the last click is
                ' again held at the limit.
                For k = 1 To 11
                    Main.ToolStripButton_Zoom_Out.PerformClick()
                    Main.ToolStripButton_Move_Right.PerformClick()
                    Main.ToolStripButton_Move_Down.PerformClick()
                Next
                Assert.Equal({-5, 5, -5}, {Zoom, Move_H, Move_V})
                ' Fit sets all three back to 0 and redraws the mesh exactly as it was before any
                ' zoom.
                Main.ToolStripButton_Zoom_fit.PerformClick()
                Assert.Equal({0, 0, 0}, {Zoom, Move_H, Move_V})
                Assert.Equal(Before, Row())
                Assert.Equal(1, Wind_Object)
            End Sub)
    End Sub

    <Fact>
    Sub Resize_fits_the_drawing_area_to_the_window()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.Size = New Drawing.Size(900, 650)
                ' Resizing to 900 by 650 gives the picture box 860 by 481; the drawing bitmap Bmp
                ' takes the same size, and the mesh is redrawn.
                Assert.Equal(New Drawing.Size(860, 481), Main.PictureBox1.Size)
                Assert.Equal(New Drawing.Size(860, 481), CType(Bmp, Drawing.Bitmap).Size)
                Assert.Equal(1, Wind_Object)
            End Sub)
    End Sub

    <Fact>
    Sub Screen_shot_saves_the_plot_in_the_work_directory()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                Main.ToolStripButton_Screen_Shot.PerformClick()
                ' Single fails unless exactly one example_*.png screenshot exists; the image must
                ' match the size of the drawing bitmap.
                Dim Shot As String = IO.Directory.GetFiles(Dir, "example_*.png").Single()
                Using Image As New Drawing.Bitmap(Shot)
                    Assert.Equal(CType(Bmp, Drawing.Bitmap).Size, Image.Size)
                End Using
            End Sub)
    End Sub

    <Fact>
    Sub Settings_are_applied_and_saved_to_the_settings_file()
        ' The test rewrites the settings file in the startup folder, so its shipped text is kept
        ' and written back in Finally, even if an assertion fails.
        Dim Setting_File As String = IO.Path.Combine(Gui.Startup, "PhiPsi GUI.setting")
        Dim Shipped As String = IO.File.ReadAllText(Setting_File)
        Try
            Gui.Run(
                Sub(Main)
                    Main.ToolStripButton_Setting.PerformClick()
                    Dim Dialog As Settings = Gui.Dialog(Of Settings)()
                    ' The dialog opens on background 1; choosing 2 turns the picture box black.
                    Assert.True(Dialog.RadioButton_Backcolor_1.Checked)
                    Dialog.RadioButton_Backcolor_2.Checked = True
                    Dialog.RadioButton_ContourColor_3.Checked = True
                    Dialog.TextBox_Mag_Factor.Text = "50"
                    Dialog.CheckBox_Node_Number.Checked = True
                    Dialog.Button1.PerformClick()
                    Assert.Equal(Drawing.Color.Black, Main.PictureBox1.BackColor)
                    Assert.Equal(50.0, Defor_Scale)
                    ' The saved file holds one NAME,value line per setting, 11 lines in all, with
                    ' the changed values and node numbering stored as 1.
                    Dim Lines() As String = IO.File.ReadAllLines(Setting_File)
                    Assert.Contains("BACKGRO_COLOR,2", Lines)
                    Assert.Contains("CONTOUR_COLOR,3", Lines)
                    Assert.Contains("MAGNIFI_FACTR,50", Lines)
                    Assert.Contains("PLOT_NODE_NUM,1", Lines)
                    Assert.Equal(11, Lines.Length)
                End Sub)
            ' The next start reads the saved settings.
            Gui.Run(Sub(Main) Assert.Equal({2, 3, 1}, {BackGround_Clor, Contour_Clor, Plot_Node_num}))
        Finally
            IO.File.WriteAllText(Setting_File, Shipped)
        End Try
    End Sub

    <Fact>
    Sub Clear_all_deletes_the_results_and_the_keywords_file()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                Gui.Write_Results(Dir, 1, Function(x, y) {0, 0})
                ' Clear All removes step results such as example.disn_1 but keeps example.node and
                ' example.boux; it also deletes the keywords file, locks plotting and clearing,
                ' and empties Work_Directory.
                Main.ClearAllToolStripMenuItem.PerformClick()
                Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "example.disn_1")))
                Assert.True(IO.File.Exists(IO.Path.Combine(Dir, "example.node")))
                Assert.True(IO.File.Exists(IO.Path.Combine(Dir, "example.boux")))
                Assert.False(IO.File.Exists(IO.Path.Combine(Gui.Startup, "test.kpp")))
                Assert.False(Main.ToolStripButton_Plot_mesh.Enabled)
                Assert.False(Main.ClearAllToolStripMenuItem.Enabled)
                Assert.Equal("", Work_Directory)
            End Sub)
    End Sub

    <Fact>
    Sub Exit_closes_the_main_window()
        Gui.Run(
            Sub(Main)
                ' Exit disposes the main window while Gui.Run is still inside its lambda.
                Main.ExitToolStripMenuItem.PerformClick()
                Assert.True(Main.IsDisposed)
            End Sub)
    End Sub

End Class
