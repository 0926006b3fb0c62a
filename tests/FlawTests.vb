''' <summary>
''' The crack, inclusion and void dialogs put their entries into the keywords file (test.kpp next to
''' the program) and mark the cracks and flaws as set.
''' </summary>
Public Class FlawTests

    Private Shared ReadOnly Kpp As String = IO.Path.Combine(Gui.Startup, "test.kpp")

    Private Shared Sub Apply(ByVal Menu As Func(Of MainForm, ToolStripMenuItem), ByVal Count As Integer, ByVal Entry As String, ByVal Check As Action)
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                Menu(Main).PerformClick()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last()
                Dialog.Controls.Find("NumericUpDown1", True).Cast(Of NumericUpDown).Single().Value = Count
                Dim Box As Control = Dialog.Controls.Cast(Of Control).SelectMany(Function(g) g.Controls.Cast(Of Control)).First(Function(c) c.Name.EndsWith("1_TextBox"))
                Box.Text = Entry
                Dialog.Controls.Find("Button1", True).Cast(Of Button).Single().PerformClick()
                Assert.True(Dialog.IsDisposed)
                Assert.Equal(1, Indicator_Crack)
                Assert.Equal(3, Wind_Object)
                Check()
            End Sub)
    End Sub

    <Fact>
    Sub Create_crack_writes_its_points()
        Apply(Function(m) m.CreateCrackToolStripMenuItem, 1, "0.5,0.5,1.5,0.5,2.5,0.75",
              Sub()
                  Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*num_Crack"))
                  Assert.Equal({0.5, 0.5, 1.5, 0.5, 2.5, 0.75}, Gui.Keyword_Values(Kpp, "*CRACK_1"))
                  Assert.Equal(3, Model_num_Points_of_initial_Crack(1))
              End Sub)
    End Sub

    <Fact>
    Sub Create_inclusion_writes_its_circle_and_material()
        Apply(Function(m) m.CreateInclusionToolStripMenuItem, 1, "1,0.5,0.2,2",
              Sub()
                  Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*num_Circ_Incl"))
                  Assert.Equal({1.0, 0.5, 0.2}, Gui.Keyword_Values(Kpp, "*Circ_Inclu_Coor_1"))
                  Assert.Equal({2.0}, Gui.Keyword_Values(Kpp, "*Circ_Inclu_Mat_1"))
              End Sub)
    End Sub

    <Fact>
    Sub Create_void_writes_its_circle()
        Apply(Function(m) m.CreateVoidToolStripMenuItem, 1, "2,0.5,0.1",
              Sub()
                  Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*num_Hole"))
                  Assert.Equal({2.0, 0.5, 0.1}, Gui.Keyword_Values(Kpp, "*Hole_Coor_1"))
              End Sub)
    End Sub

    <Fact>
    Sub A_crack_count_of_zero_leaves_the_cracks_out()
        Apply(Function(m) m.CreateCrackToolStripMenuItem, 0, "0.5,0.5,1.5,0.5",
              Sub()
                  Assert.Null(Gui.Keyword_Values(Kpp, "*num_Crack"))
                  Assert.Null(Gui.Keyword_Values(Kpp, "*CRACK_1"))
              End Sub)
    End Sub

End Class
