Public Class ProjectTests

    <Fact>
    Sub Create_new_project_writes_the_keywords_file()
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Main.Create_New_Project_ToolStripMenuItem.PerformClick()
                Dim Settings_Dialog As Analysis_Settings = Gui.Dialog(Of Analysis_Settings)()
                Settings_Dialog.TextBox_Basic_Word_Directory.Text = Dir
                Settings_Dialog.TextBox_Basic_Filename.Text = "beam"
                Settings_Dialog.TextBox_keywords_file.Text = "test.kpp"
                Settings_Dialog.RadioButton_Dimension2.Checked = True
                Settings_Dialog.Button1.PerformClick()
                Dim Kpp As String = IO.Path.Combine(Gui.Startup, "test.kpp")
                Dim Lines() As String = IO.File.ReadAllLines(Kpp).Select(Function(l) l.Trim()).ToArray()
                Assert.Equal(Dir, Lines(Array.IndexOf(Lines, "*Work_Directory") + 1))
                Assert.Equal("beam", Lines(Array.IndexOf(Lines, "*Filename") + 1))
                Assert.Equal({2.0}, Gui.Keyword_Values(Kpp, "*Key_Type_2D"))
                Assert.True(Main.ToolStripDropDownButton_Model.Enabled)
                Assert.True(Main.ToolStripButton_List.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub Perform_meshing_writes_the_mesh_of_the_polygon()
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                ' Level 5 on the 3 by 1 rectangle: 24 by 8 nodes.
                Assert.Equal(192, Num_Node)
                Assert.Equal(161, Num_Elem)
                Assert.Equal(192, IO.File.ReadAllLines(IO.Path.Combine(Dir, "example.node")).Length)
                Assert.Equal(161, IO.File.ReadAllLines(IO.Path.Combine(Dir, "example.elem")).Length)
                Assert.Equal(3.0, G_X_NODES(192), 6)
                Assert.Equal(1.0, G_Y_NODES(192), 6)
                Assert.Equal(1, Wind_Object)
                Assert.True(Main.ToolStripButton_Plot_mesh.Enabled)
            End Sub)
    End Sub

End Class
