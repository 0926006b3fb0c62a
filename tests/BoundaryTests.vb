''' <summary>
''' The boundary and load dialogs on the meshed 3 by 1 rectangle. Its vertices 1 to 4 are nodes 1,
''' 185, 192 and 8; the bottom edge holds nodes 1, 9, ..., 185 and the right edge nodes 185 to 192.
''' </summary>
Public Class BoundaryTests

    Private Shared Function Apply(ByVal Menu As Func(Of MainForm, ToolStripMenuItem), ByVal Entry As Integer, ByVal Value As String, ByVal Extension As String) As Integer()
        Dim Dir As String = Gui.New_Directory()
        Dim Nodes As Integer() = Nothing
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                Menu(Main).PerformClick()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last()
                Dim Box As Control = Dialog.Controls.Find(If(Value Is Nothing, "CheckBox", "TextBox") & Entry, True).Single()
                Assert.True(Box.Enabled)
                If Value Is Nothing Then CType(Box, CheckBox).Checked = True Else Box.Text = Value
                Dialog.Controls.Find("Button1", True).Cast(Of Button).Single().PerformClick()
                Assert.True(Dialog.IsDisposed)
                ' The model is drawn again with the new entry.
                Assert.Equal(3, Wind_Object)
                Nodes = Gui.Nodes_In(IO.Path.Combine(Dir, "example" & Extension))
            End Sub)
        Return Nodes
    End Function

    <Fact>
    Sub Fix_x_of_a_point_writes_its_node()
        Assert.Equal({1}, Apply(Function(m) m.Fix_point_x_SettingToolStripMenuItem, 1, Nothing, ".boux"))
    End Sub

    <Fact>
    Sub Fix_y_of_a_point_writes_its_node()
        Assert.Equal({185}, Apply(Function(m) m.Fix_point_y_SettingToolStripMenuItem, 2, Nothing, ".bouy"))
    End Sub

    <Fact>
    Sub Fix_x_of_a_line_writes_its_nodes()
        Assert.Equal(Enumerable.Range(185, 8), Apply(Function(m) m.Fix_line_x_SettingToolStripMenuItem, 2, Nothing, ".boux"))
    End Sub

    <Fact>
    Sub Fix_y_of_a_line_writes_its_nodes()
        Assert.Equal(Enumerable.Range(0, 24).Select(Function(k) 8 * k + 1), Apply(Function(m) m.Fix_line_y_SettingToolStripMenuItem, 1, Nothing, ".bouy"))
    End Sub

    <Fact>
    Sub X_force_on_a_point_writes_its_node_and_value()
        Assert.Equal({192}, Apply(Function(m) m.Apply_force_point_x_ToolStripMenuItem, 3, "10", ".focx"))
        Assert.Equal(10.0, Foc_x(192))
    End Sub

    <Fact>
    Sub Y_force_on_a_point_writes_its_node_and_value()
        Assert.Equal({8}, Apply(Function(m) m.Apply_force_point_y_ToolStripMenuItem, 4, "-5", ".focy"))
        Assert.Equal(-5.0, Foc_y(8))
    End Sub

    <Fact>
    Sub Pressure_on_a_line_shares_its_load_among_the_line_nodes()
        ' Line 3 runs from (3, 1) to (0, 1): 3 x 2 over its 23 spans between 24 nodes, halved at
        ' both ends, and pointing down.
        Assert.Equal(24, Apply(Function(m) m.Apply_pressure_ToolStripMenuItem, 3, "2", ".focy").Length)
        Assert.Equal(-6.0 / 23, Foc_y(16), 9)
        Assert.Equal(-3.0 / 23, Foc_y(8), 9)
        Assert.Equal(-3.0 / 23, Foc_y(192), 9)
        Assert.Equal(-6.0, Foc_y.Sum(), 9)
    End Sub

    ''' <summary>Opens a load dialog from its menu item, sets its text box Entry and applies it.</summary>
    Private Shared Sub Enter(ByVal Item As ToolStripMenuItem, ByVal Entry As Integer, ByVal Value As String)
        Item.PerformClick()
        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last()
        Dialog.Controls.Find("TextBox" & Entry, True).Single().Text = Value
        Dialog.Controls.Find("Button1", True).Cast(Of Button).Single().PerformClick()
    End Sub

    <Fact>
    Sub Point_forces_and_pressures_at_one_node_add_up()
        ' Vertex 3 (node 192) takes Fx 50 and Fy -100 and ends lines 2 (x = 3, 8 nodes, pressed
        ' towards -x) and 3 (y = 1, 24 nodes, pressed down), both under pressure 2.
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Enter(Main.Apply_force_point_x_ToolStripMenuItem, 3, "50")
                Enter(Main.Apply_force_point_y_ToolStripMenuItem, 3, "-100")
                Enter(Main.Apply_pressure_ToolStripMenuItem, 2, "2")
                Enter(Main.Apply_pressure_ToolStripMenuItem, 3, "2")
                Assert.Equal(50.0 - 2.0 / 7 / 2, Foc_x(192), 9)
                Assert.Equal(-100.0 - 6.0 / 23 / 2, Foc_y(192), 9)
                Assert.Equal(50.0 - 1 * 2.0, Foc_x.Sum(), 9)
                Assert.Equal(-100.0 - 3 * 2.0, Foc_y.Sum(), 9)
            End Sub)
    End Sub

    <Fact>
    Sub A_moved_pressure_leaves_only_its_new_line_loaded()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Enter(Main.Apply_pressure_ToolStripMenuItem, 1, "2")
                Main.Apply_pressure_ToolStripMenuItem.PerformClick()
                Dim Dialog As Boundary_and_Force_Pressure = Gui.Dialog(Of Boundary_and_Force_Pressure)()
                Dialog.TextBox1.Text = "0"
                Dialog.TextBox3.Text = "2"
                Dialog.Button1.PerformClick()
                ' Line 1 (y = 0, nodes 1, 9, ..., 185) is free again; line 3 presses down.
                Assert.Equal(0.0, Foc_y(9))
                Assert.Equal(-6.0, Foc_y.Sum(), 9)
            End Sub)
    End Sub

    <Fact>
    Sub A_load_beyond_a_smaller_polygon_is_not_written()
        ' A pentagon whose vertex 5 is (0, 1), node 8, takes Fy -100 there; the polygon then goes
        ' back to the 4-vertex rectangle.
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                Gui.Create_Polygon_Of(Main, "0,0", "3,0", "3,1", "1.5,1.5", "0,1")
                Enter(Main.Apply_force_point_y_ToolStripMenuItem, 5, "-100")
                Assert.Equal({8}, Gui.Nodes_In(IO.Path.Combine(Dir, "example.focy")))
                Gui.Create_Polygon_Of(Main, "0,0", "3,0", "3,1", "0,1")
                Main.Apply_force_point_y_ToolStripMenuItem.PerformClick()
                Assert.False(Gui.Dialog(Of Boundary_and_Force_Force_Point_y)().TextBox5.Enabled)
                Gui.Dialog(Of Boundary_and_Force_Force_Point_y)().Button1.PerformClick()
                Assert.Empty(Gui.Nodes_In(IO.Path.Combine(Dir, "example.focy")))
                Assert.Equal(0.0, Foc_y(8))
            End Sub)
    End Sub

    <Fact>
    Sub Cancel_keeps_the_stored_entries()
        Gui.Run(
            Sub(Main)
                Main.Fix_line_y_SettingToolStripMenuItem.PerformClick()
                Dim Dialog As Boundary_and_Force_Fix_Line_y_Freedom = Gui.Dialog(Of Boundary_and_Force_Fix_Line_y_Freedom)()
                ' Only the edges of the polygon (4 after a new start) can be picked.
                Assert.False(Dialog.CheckBox5.Enabled)
                Dialog.CheckBox1.Checked = True
                Dialog.Button2.PerformClick()
                Assert.True(Dialog.IsDisposed)
                Assert.Equal(0, Model_Polygon_Vertex_Boundary_Line_y(1))
            End Sub)
    End Sub

    <Fact>
    Sub The_last_line_closes_the_polygon_back_to_its_first_vertex()
        ' A rectangle away from the origin: line 4 runs from (1, 3) to (1, 1), nodes 1 to 8.
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Project(Main, Dir)
                Gui.Create_Polygon_Of(Main, "1,1", "4,1", "4,3", "1,3")
                Main.PerformMeshingToolStripMenuItem.PerformClick()
                Main.Fix_line_x_SettingToolStripMenuItem.PerformClick()
                Gui.Dialog(Of Boundary_and_Force_Fix_Line_x_Freedom)().CheckBox4.Checked = True
                Gui.Dialog(Of Boundary_and_Force_Fix_Line_x_Freedom)().Button1.PerformClick()
                Dim Nodes As Integer() = Gui.Nodes_In(IO.Path.Combine(Dir, "example.boux"))
                Assert.True(Nodes.Length > 2)
                Assert.All(Nodes, Sub(n) Assert.Equal(1.0, G_X_NODES(n), 9))
            End Sub)
    End Sub

End Class
