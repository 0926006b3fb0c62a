''' <summary>
''' Result plots of the meshed 3 by 1 rectangle from result files written into its work directory.
''' </summary>
Public Class ResultTests

    ''' <summary>
    ''' The tests expect green at the low end of a contour and red at the high end, stored as ARGB
    ''' integers so they can be compared with sampled pixels.
    ''' </summary>
    Private Shared ReadOnly Low As Integer = Drawing.Color.Green.ToArgb(), High As Integer = Drawing.Color.Red.ToArgb()

    <Fact>
    Sub Plot_deformation_moves_the_mesh_by_the_scaled_displacements()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                ' Step 1 results are written for each node from its coordinates; pumping lets the
                ' window notice them and enable the deformation plot.
                Gui.Write_Results(Dir, 1, Function(x, y) {0.001 * x, 0})
                Gui.Pump(300)
                Assert.True(Main.ToolStripButton_Plot_Deformation.Enabled)
                Main.ToolStripButton_Plot_Deformation.PerformClick()
                ' Node 192 at x = 3 moves by 0.001 × 3 = 0.003, drawn at the default scale of 100,
                ' so it appears at 3 + 0.3 = 3.3.
                Assert.Equal(3.3, G_X_NODES_New(192), 9)
                ' Wind_Object 2 marks the deformed mesh as the current plot, and it is drawn in
                ' cyan around the window centre.
                Assert.Equal(2, Wind_Object)
                Assert.Contains(Drawing.Color.Cyan.ToArgb(), Gui.Colors_Near(Wind_Width \ 2, Wind_Hight \ 2))
            End Sub)
    End Sub

    <Fact>
    Sub A_shifted_deformed_mesh_is_centred_in_the_plot()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                ' Every node moves 0.002 right, drawn 100 times larger: the mesh spans x = 0.2 to 3.2.
                Gui.Write_Results(Dir, 1, Function(x, y) {0.002, 0})
                Gui.Pump(300)
                Main.ToolStripButton_Plot_Deformation.PerformClick()
                Dim Row As List(Of Integer) = Gui.Row(Wind_Hight \ 2)
                Dim Mesh As Integer = Drawing.Color.Cyan.ToArgb()
                ' IndexOf and LastIndexOf give the leftmost and rightmost cyan pixels of the
                ' middle row; a sum near Wind_Width puts their midpoint within 2 pixels of the
                ' centre, so the plot is centred on the shifted mesh rather than on x = 0.
                Assert.InRange(Row.IndexOf(Mesh) + Row.LastIndexOf(Mesh), Wind_Width - 4, Wind_Width + 4)
            End Sub)
    End Sub

    <Fact>
    Sub Set_post_step_picks_the_step_the_deformation_plot_reads()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                Gui.Write_Results(Dir, 1, Function(x, y) {0, 0})
                ' Step 1 has no movement and step 2 shifts every node by 0.002, so the x of node 1
                ' shows which step was read.
                Gui.Write_Results(Dir, 2, Function(x, y) {0.002, 0})
                Gui.Pump(300)
                Main.ToolStripButton_Set_Post_Step.PerformClick()
                Dim Dialog As Set_Post_Num = Gui.Dialog(Of Set_Post_Num)()
                ' The dialog starts at step 1; entering 2 makes the plot read step 2, which gives
                ' node 1 at 0 + 100 × 0.002 = 0.2.
                Assert.Equal(1, CInt(Dialog.TextBox1.Text))
                Dialog.TextBox1.Text = "2"
                Dialog.Button1.PerformClick()
                Main.ToolStripButton_Plot_Deformation.PerformClick()
                Assert.Equal(0.2, G_X_NODES_New(1), 9)
            End Sub)
    End Sub

    ''' <summary>
    ''' Plots a contour and returns the colours left and right of the centre of the window, where
    ''' the model lies left and right of x = 1.5.
    ''' </summary>
    Private Shared Sub Contour(ByVal Menu As Func(Of MainForm, ToolStripMenuItem), ByVal Disp As Func(Of Double, Double, Double()),
                               ByVal Stress As Func(Of Double, Double, Double()), ByVal Check As Action(Of List(Of Integer), List(Of Integer), MainForm))
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                Gui.Write_Results(Dir, 1, Disp, Stress)
                Gui.Pump(300)
                Menu(Main).PerformClick()
                ' Wind_Object 4 marks a contour plot.
                Assert.Equal(4, Wind_Object)
                ' Wind_Width * 3 \ 10 places the samples 30% of the width either side of the
                ' centre; at a width of 1000 pixels they fall at 200 and 800.
                Check(Gui.Colors_Near(Wind_Width \ 2 - Wind_Width * 3 \ 10, Wind_Hight \ 2),
                      Gui.Colors_Near(Wind_Width \ 2 + Wind_Width * 3 \ 10, Wind_Hight \ 2), Main)
            End Sub)
    End Sub

    <Fact>
    Sub Contour_of_x_displacement_colours_low_and_high_values_and_zoom_redraws_it()
        ' The left part stays at 0 and the right part moves 0.001, so each side shows only one end
        ' of the colour scale.
        Contour(Function(m) m.Dis_Contour_x_ToolStripMenuItem, Function(x, y) {If(x > 1.5, 0.001, 0), 0}, Nothing,
                Sub(Left, Right, Main)
                    Assert.Contains(Low, Left)
                    Assert.DoesNotContain(High, Left)
                    Assert.Contains(High, Right)
                    Assert.DoesNotContain(Low, Right)
                    ' Zooming redraws the contour instead of switching to another plot.
                    Main.ToolStripButton_Zoom_In.PerformClick()
                    Assert.Equal(4, Wind_Object)
                End Sub)
    End Sub

    <Fact>
    Sub Contour_of_x_stress_plots_the_stress_field()
        ' The first stress component is 5 on the left and 0 on the right, the reverse of the
        ' displacement, so the colours swap to red on the left and green on the right.
        Contour(Function(m) m.stress_x_ToolStripMenuItem, Function(x, y) {If(x > 1.5, 0.001, 0), 0},
                Function(x, y) {If(x > 1.5, 0, 5), 0, 0, 0},
                Sub(Left, Right, Main)
                    Assert.Contains(High, Left)
                    Assert.Contains(Low, Right)
                End Sub)
    End Sub

    <Fact>
    Sub Contour_of_a_constant_field_is_one_colour()
        ' Every node moves 0.001 in y, so the field has no spread and the whole model takes the
        ' low colour, with red nowhere.
        Contour(Function(m) m.Dis_Contour_y_ToolStripMenuItem, Function(x, y) {0, 0.001}, Nothing,
                Sub(Left, Right, Main)
                    Assert.Contains(Low, Left)
                    Assert.Contains(Low, Right)
                    Assert.DoesNotContain(High, Left.Concat(Right))
                End Sub)
    End Sub

    <Fact>
    Sub Solve_starts_the_kernel_with_the_keywords_file_and_Stop_follows_it()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.Fix_point_x_SettingToolStripMenuItem.PerformClick()
                Main.MaterialToolStripMenuItem.PerformClick()
                ' Solve needs the point constraint and a saved material, so the material dialog is
                ' accepted with its defaults.
                Gui.Dialog(Of Material_parameters_setting)().Button1.PerformClick()
                Gui.Pump(300)
                Main.ToolStripButton_Solve.PerformClick()
                ' While the kernel runs, Solve is off and Stop is on; Proc_Fortran_Kernal is the
                ' started process, which the test waits on for up to 20 seconds.
                Assert.False(Main.ToolStripButton_Solve.Enabled)
                Assert.True(Main.ToolStripButton_Stop.Enabled)
                Assert.True(Proc_Fortran_Kernal.WaitForExit(20000))
                ' The stand-in exits with 0 only when -i names a keywords file that exists.
                Assert.Equal(0, Proc_Fortran_Kernal.ExitCode)
                ' After the process exits, a pump lets the window notice and swap the buttons
                ' back.
                Gui.Pump(300)
                Assert.True(Main.ToolStripButton_Solve.Enabled)
                Assert.False(Main.ToolStripButton_Stop.Enabled)
                Main.ToolStripButton_Solve.PerformClick()
                ' Stop pressed right after Solve restores the buttons at once, without any
                ' pumping.
                Main.ToolStripButton_Stop.PerformClick()
                Assert.True(Main.ToolStripButton_Solve.Enabled)
                Assert.False(Main.ToolStripButton_Stop.Enabled)
                ' Clear All during a run ends it, and Solve stays off for the cleared project.
                Main.ToolStripButton_Solve.PerformClick()
                Main.ClearAllToolStripMenuItem.PerformClick()
                Assert.True(Proc_Fortran_Kernal.WaitForExit(20000))
                Gui.Pump(300)
                Assert.False(Main.ToolStripButton_Solve.Enabled)
                Assert.False(Main.ToolStripButton_Stop.Enabled)
            End Sub)
    End Sub

End Class
