''' <summary>
''' Drives the main window through project jobs and checks what lands in the keywords file test.kpp,
''' in the shared globals and on the toolbar. Each test runs inside Gui.Run, which hands the open
''' main window to a lambda. Menu items are clicked with PerformClick, and the dialog each one opens
''' is fetched with Gui.Dialog before its controls are filled and its Button1 pressed. Most tests
''' start from Gui.New_Meshed_Project, so later steps see a meshed 3 by 1 rectangle. The keywords
''' file is read back from the startup folder, not from the work directory, either as lines or
''' through Gui.Keyword_Values.
''' </summary>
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
                ' The keywords file is written into the startup folder even though the work
                ' directory entered is Dir.
                Dim Kpp As String = IO.Path.Combine(Gui.Startup, "test.kpp")
                ' Lines are trimmed so that a marker such as *Work_Directory matches exactly in
                ' Array.IndexOf, and its value is then read from the following line.
                Dim Lines() As String = IO.File.ReadAllLines(Kpp).Select(Function(l) l.Trim()).ToArray()
                Assert.Equal(Dir, Lines(Array.IndexOf(Lines, "*Work_Directory") + 1))
                Assert.Equal("beam", Lines(Array.IndexOf(Lines, "*Filename") + 1))
                ' Checking the 2D radio button stores 2 under *Key_Type_2D.
                Assert.Equal({2.0}, Gui.Keyword_Values(Kpp, "*Key_Type_2D"))
                ' A created project unlocks the model drop-down and the keywords list button.
                Assert.True(Main.ToolStripDropDownButton_Model.Enabled)
                Assert.True(Main.ToolStripButton_List.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub Save_after_a_corrected_warning_writes_the_keywords_file()
        Gui.Run(
            Sub(Main)
                ' Deleting first means the later existence checks prove that this test wrote the
                ' file; File.Delete does nothing when the file is absent.
                IO.File.Delete(Kpp)
                Main.Create_New_Project_ToolStripMenuItem.PerformClick()
                Dim Dialog As Analysis_Settings = Gui.Dialog(Of Analysis_Settings)()
                Dialog.TextBox_Basic_Word_Directory.Text = Gui.New_Directory()
                Dialog.TextBox_keywords_file.Text = ""
                ' With an empty keywords file name, Button1 warns instead of saving; Gui.Answering
                ' returns the message texts shown while the click runs.
                Assert.Contains(Gui.Answering(Sub() Dialog.Button1.PerformClick()), Function(m) m.Contains("keywords file has not been defined"))
                ' The warning leaves the file unwritten and the dialog open for correction.
                Assert.False(IO.File.Exists(Kpp))
                Dialog.TextBox_keywords_file.Text = "test.kpp"
                ' Once corrected, the same dialog saves, closes and writes the file.
                Dialog.Button1.PerformClick()
                Assert.True(Dialog.IsDisposed)
                Assert.True(IO.File.Exists(Kpp))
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
                ' A grid of 24 by 8 nodes has 23 × 7 = 161 elements, and the files hold one line
                ' per node and one per element.
                Assert.Equal(161, Num_Elem)
                Assert.Equal(192, IO.File.ReadAllLines(IO.Path.Combine(Dir, "example.node")).Length)
                Assert.Equal(161, IO.File.ReadAllLines(IO.Path.Combine(Dir, "example.elem")).Length)
                ' Node 192 is the last node and sits at the far corner (3, 1), checked to six
                ' decimal places.
                Assert.Equal(3.0, G_X_NODES(192), 6)
                Assert.Equal(1.0, G_Y_NODES(192), 6)
                ' Wind_Object 1 marks the mesh as the current plot.
                Assert.Equal(1, Wind_Object)
                Assert.True(Main.ToolStripButton_Plot_mesh.Enabled)
            End Sub)
    End Sub

    ''' <summary>
    ''' Used by the tests both above and below it; as a Shared ReadOnly field it is set before any
    ''' member of the class runs.
    ''' </summary>
    Private Shared ReadOnly Kpp As String = IO.Path.Combine(Gui.Startup, "test.kpp")

    <Fact>
    Sub Analysis_settings_show_the_stored_keywords_and_rewrite_them()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.AnalysisSettingsToolStripMenuItem.PerformClick()
                Dim Dialog As Analysis_Settings = Gui.Dialog(Of Analysis_Settings)()
                ' The dialog reads the keywords file back; its name can no longer change.
                Assert.Equal("test.kpp", Dialog.TextBox_keywords_file.Text)
                Assert.False(Dialog.TextBox_keywords_file.Enabled)
                ' The step count and the analysis type are edited; Button1 rewrites the file,
                ' storing the type as 2 for this combo text.
                Dialog.TextBox_Basic_Num_of_Steps.Text = "7"
                Dialog.ComboBox_Analysys_type.Text = "2. Implicit dynamic analysis"
                Dialog.Button1.PerformClick()
                Assert.Equal({7.0}, Gui.Keyword_Values(Kpp, "*Num_Substeps"))
                Assert.Equal({2.0}, Gui.Keyword_Values(Kpp, "*Key_Analysis_Type"))
            End Sub)
    End Sub

    <Fact>
    Sub Material_parameters_reach_the_keywords_file_and_make_Solve_reachable()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.Fix_point_x_SettingToolStripMenuItem.PerformClick()
                ' Pumping lets the window refresh its toolbar; with only the point constraint set
                ' and no material saved, Solve still stays disabled.
                Gui.Pump(300)
                Assert.False(Main.ToolStripButton_Solve.Enabled)
                Main.MaterialToolStripMenuItem.PerformClick()
                Dim Dialog As Material_parameters_setting = Gui.Dialog(Of Material_parameters_setting)()
                ' The material dialog opens with 2.1E+11 as the first parameter.
                Assert.Equal(210000000000.0, CDbl(Dialog.Mat1_TextBox1.Text))
                Dialog.Mat1_TextBox1.Text = "3E+10"
                Dialog.Mat2_TextBox1.Text = "5E+9"
                Dialog.Button1.PerformClick()
                ' Saving marks the material as set and writes both parameters; after another pump,
                ' Solve becomes reachable.
                Assert.Equal(1, Key_New_Project_Material)
                Assert.Equal(30000000000.0, Gui.Keyword_Values(Kpp, "*Material_Para_1")(0))
                Assert.Equal(5000000000.0, Gui.Keyword_Values(Kpp, "*Material_Para_2")(0))
                Gui.Pump(300)
                Assert.True(Main.ToolStripButton_Solve.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub Meshing_a_polygon_of_other_than_four_vertices_warns_and_writes_no_mesh()
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Project(Main, Dir)
                ' A five-vertex polygon is refused with a warning and nothing is meshed: no node
                ' file, the mesh flag stays 0 and no completion text appears.
                Gui.Create_Polygon_Of(Main, "0,0", "3,0", "3,1", "1.5,1.5", "0,1")
                Assert.Contains(Gui.Answering(Sub() Main.PerformMeshingToolStripMenuItem.PerformClick()), Function(m) m.Contains("more than 4 vertices"))
                Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "example.node")))
                Assert.Equal(0, Key_New_Project_Mesh)
                Assert.DoesNotContain("Meshing done.", Main.TextBox_Main.Text)
                ' A three-vertex polygon gets the opposite warning, again without writing a mesh.
                Gui.Create_Polygon_Of(Main, "0,0", "3,0", "0,1")
                Assert.Contains(Gui.Answering(Sub() Main.PerformMeshingToolStripMenuItem.PerformClick()), Function(m) m.Contains("fewer than 4 vertices"))
                Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "example.node")))
            End Sub)
    End Sub

    <Fact>
    Sub Mesh_size_level_sets_the_number_of_elements()
        Gui.Run(
            Sub(Main)
                Dim Dir As String = Gui.New_Directory()
                Gui.New_Meshed_Project(Main, Dir)
                Main.SetMeshSizeToolStripMenuItem.PerformClick()
                Dim Dialog As Set_Mesh_Size = Gui.Dialog(Of Set_Mesh_Size)()
                ' The mesh size dialog opens at level 5, the level New_Meshed_Project meshes with.
                Assert.Equal(5, Dialog.TrackBar1.Value)
                Dialog.TrackBar1.Value = 2
                Dialog.Button1.PerformClick()
                ' Remeshing after Button1 applies the new level.
                Main.PerformMeshingToolStripMenuItem.PerformClick()
                ' Level 2 on the 3 by 1 rectangle: 9 by 3 nodes.
                Assert.Equal(16, Num_Elem)
                ' A grid of 9 by 3 nodes gives 8 × 2 = 16 elements, matching the lines of the
                ' rewritten element file.
                Assert.Equal(16, IO.File.ReadAllLines(IO.Path.Combine(Dir, "example.elem")).Length)
            End Sub)
    End Sub

    <Fact>
    Sub Edit_keywords_file_saves_the_edited_text()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.ToolStripButton_List.PerformClick()
                Dim Dialog As List = Gui.Dialog(Of List)()
                ' The list dialog shows the keywords file text; a marker line and its value are
                ' appended, and Button1 saves the edited text.
                Assert.Contains("*Work_Directory", Dialog.TextBox1.Text)
                Dialog.TextBox1.Text = Dialog.TextBox1.Text & vbCrLf & "*Key_Propagation" & vbCrLf & " 1" & vbCrLf
                Dialog.Button1.PerformClick()
                Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*Key_Propagation"))
                ' Content_Keywords_file holds the same text that was saved.
                Assert.Equal(IO.File.ReadAllText(Kpp), Content_Keywords_file)
            End Sub)
    End Sub

    <Fact>
    Sub Apply_gravity_writes_the_gravity_keyword()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                ' Gui.Keyword_Values returns Nothing for a marker the file lacks, so gravity is
                ' absent until the menu item writes *Key_Gravity with the value 1.
                Assert.Null(Gui.Keyword_Values(Kpp, "*Key_Gravity"))
                Main.ApplyGravityToolStripMenuItem.PerformClick()
                Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*Key_Gravity"))
            End Sub)
    End Sub

End Class
