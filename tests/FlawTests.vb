''' <summary>
''' The crack, inclusion and void dialogs put their entries into the keywords file (test.kpp next to
''' the program) and mark the cracks and flaws as set.
''' </summary>
Public Class FlawTests

    ''' <summary>
    ''' Checks the crack, inclusion and void dialogs through one helper. Apply builds a meshed
    ''' project with Gui, opens a dialog from its menu item, fills in the count and first entry, and
    ''' checks the shared flags. It then hands the main form to a test's Check action, which reads
    ''' the keywords back with Gui.Keyword_Values. The keywords file sits in Gui.Startup, not in the
    ''' project directory that Apply creates.
    ''' </summary>
    Private Shared ReadOnly Kpp As String = IO.Path.Combine(Gui.Startup, "test.kpp")

    ''' <summary>
    ''' Count goes to NumericUpDown1 and Entry to the first box. Check runs inside Gui.Run, so its
    ''' asserts fail the test through Run's captured exception.
    ''' </summary>
    Private Shared Sub Apply(ByVal Menu As Func(Of MainForm, ToolStripMenuItem), ByVal Count As Integer, ByVal Entry As String, ByVal Check As Action(Of MainForm))
        Dim Dir As String = Gui.New_Directory()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                Menu(Main).PerformClick()
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last()
                Dialog.Controls.Find("NumericUpDown1", True).Cast(Of NumericUpDown).Single().Value = Count
                ' Searches only the children of the dialog's direct controls, one level down, so
                ' the box must sit inside a group or panel on the form.
                Dim Box As Control = Dialog.Controls.Cast(Of Control).SelectMany(Function(g) g.Controls.Cast(Of Control)).First(Function(c) c.Name.EndsWith("1_TextBox"))
                Box.Text = Entry
                Dialog.Controls.Find("Button1", True).Cast(Of Button).Single().PerformClick()
                Assert.True(Dialog.IsDisposed)
                ' These flag checks apply to cracks, inclusions and voids alike, even with a count
                ' of zero.
                Assert.Equal(1, Indicator_Crack)
                Assert.Equal(3, Wind_Object)
                Check(Main)
            End Sub)
    End Sub

    <Fact>
    Sub Create_crack_writes_its_points()
        Apply(Function(m) m.CreateCrackToolStripMenuItem, 1, "0.5,0.5,1.5,0.5,2.5,0.75",
              Sub()
                  ' Keyword_Values splits the line after the keyword on commas, so a count comes
                  ' back as the one-element array {1.0}.
                  Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*num_Crack"))
                  Assert.Equal({0.5, 0.5, 1.5, 0.5, 2.5, 0.75}, Gui.Keyword_Values(Kpp, "*CRACK_1"))
                  ' Six coordinates pair up into three crack points.
                  Assert.Equal(3, Model_num_Points_of_initial_Crack(1))
              End Sub)
    End Sub

    <Fact>
    Sub An_edge_crack_keeps_both_points()
        ' The crack ends on the bottom edge, y = 0; saving the analysis settings writes it again.
        Apply(Function(m) m.CreateCrackToolStripMenuItem, 1, "1.5,0.5,1.5,0",
              Sub(Main)
                  ' Saving the analysis settings writes the keywords file again, and the point
                  ' with y = 0 must still be there afterwards.
                  Main.AnalysisSettingsToolStripMenuItem.PerformClick()
                  Gui.Dialog(Of Analysis_Settings)().Button1.PerformClick()
                  Assert.Equal({1.5, 0.5, 1.5, 0.0}, Gui.Keyword_Values(Kpp, "*CRACK_1"))
              End Sub)
    End Sub

    <Fact>
    Sub Create_inclusion_writes_its_circle_and_material()
        Apply(Function(m) m.CreateInclusionToolStripMenuItem, 1, "1,0.5,0.2,2",
              Sub()
                  Assert.Equal({1.0}, Gui.Keyword_Values(Kpp, "*num_Circ_Incl"))
                  ' The entry "1,0.5,0.2,2" splits into the circle x, y and radius here and the
                  ' material number 2 under its own keyword.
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
    Sub Each_void_is_drawn_with_its_own_radius()
        Gui.Run(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Gui.New_Directory())
                Main.CreateVoidToolStripMenuItem.PerformClick()
                Dim Dialog As Create_Void = Gui.Dialog(Of Create_Void)()
                Dialog.NumericUpDown1.Value = 2
                Dialog.Void1_TextBox.Text = "1,0.5,0.1"
                Dialog.Void2_TextBox.Text = "2,0.5,0.3"
                Dialog.Button1.PerformClick()
                ' Void 1 lies left of the window's centre (x = 1.5), void 2 right of it, both on the
                ' middle row; the white margins left and right of the model are alike.
                Dim Row As List(Of Integer) = Gui.Row(Wind_Hight \ 2)
                Dim White As Integer = Drawing.Color.White.ToArgb()
                ' Pixels per model unit, taking the 3-wide model to span 0.85 of the window. For a
                ' width of 800 this is about 226.7, so radii of 0.3 and 0.1 differ by 2 × 0.2 ×
                ' 226.7 ≈ 90.7 white pixels, with a tolerance of ±4.
                Dim Scale As Double = 0.85 * Wind_Width / 3
                Assert.InRange(Row.Skip(Wind_Width \ 2).Count(Function(c) c = White) - Row.Take(Wind_Width \ 2).Count(Function(c) c = White),
                               2 * (0.3 - 0.1) * Scale - 4, 2 * (0.3 - 0.1) * Scale + 4)
            End Sub)
    End Sub

    <Fact>
    Sub A_crack_count_of_zero_leaves_the_cracks_out()
        Apply(Function(m) m.CreateCrackToolStripMenuItem, 0, "0.5,0.5,1.5,0.5",
              Sub()
                  ' Keyword_Values gives Nothing when the keyword line is absent, so a count of
                  ' zero writes no crack keywords at all.
                  Assert.Null(Gui.Keyword_Values(Kpp, "*num_Crack"))
                  Assert.Null(Gui.Keyword_Values(Kpp, "*CRACK_1"))
              End Sub)
    End Sub

End Class
