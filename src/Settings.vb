''' <summary>
''' Edits the plot display settings held in shared program-wide values: the deformation
''' magnification, which overlays to draw, the background colour and the contour colour scheme. On
''' load, the form copies those values into its controls. Button1 copies the controls back and
''' writes them to a settings file beside the executable. It then reloads nodal displacements with
''' the new scale when possible, repaints and replots the main window, and closes. Button2 closes
''' without changing anything, and the remaining handlers have empty bodies.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox_Mag_Factor.Text = Defor_Scale

        ' Each check box takes its state straight from a shared plot flag, and Button1 copies the
        ' same eight flags back in the same pairing.
        CheckBox_Plot_Force.CheckState = Plot_Force
        CheckBox_Element_Number.CheckState = Plot_Element_num
        CheckBox_Node_Number.CheckState = Plot_Node_num
        CheckBox_Plot_Boundary.CheckState = Plot_Boundary
        CheckBox_Enriched_node.CheckState = Plot_Enriched_Node
        CheckBox_Coor_Axis.CheckState = Plot_Coordina_Axis
        CheckBox_Plot_Crack_Line.CheckState = Plot_Crack_Line
        CheckBox_Plot_Undeformed_Model.CheckState = Plot_Undeformed_Model

        ' If the stored background matches none of the four cls_Color values, no radio button is
        ' checked, and Button1 then leaves BackGround_Clor unchanged.
        If BackGround_Clor = cls_Color.White Then
            RadioButton_Backcolor_1.Checked = True
        ElseIf BackGround_Clor = cls_Color.Black Then
            RadioButton_Backcolor_2.Checked = True
        ElseIf BackGround_Clor = cls_Color.Gray Then
            RadioButton_Backcolor_3.Checked = True
        ElseIf BackGround_Clor = cls_Color.Light_Blue Then
            RadioButton_Backcolor_4.Checked = True
        End If

        ' Contour schemes are plain numbers 1 to 4 mapped to the four radio buttons; any other
        ' value leaves all four unchecked.
        If Contour_Clor = 1 Then
            RadioButton_ContourColor_1.Checked = True
        ElseIf Contour_Clor = 2 Then
            RadioButton_ContourColor_2.Checked = True
        ElseIf Contour_Clor = 3 Then
            RadioButton_ContourColor_3.Checked = True
        ElseIf Contour_Clor = 4 Then
            RadioButton_ContourColor_4.Checked = True
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label_Plot_Setting_Click(sender As Object, e As EventArgs) Handles Label_Plot_Setting.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closes without copying the controls back, so the shared settings and the saved file stay
        ' as they were.
        Me.Close()
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs)

    End Sub

    Private Sub GroupBox_Setting_of_Plot_Enter(sender As Object, e As EventArgs) Handles GroupBox_Setting_of_Plot.Enter

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The shared values are updated first because the file write, the displacement reload and
        ' the replot below all read them.
        Defor_Scale = TextBox_Mag_Factor.Text

        Plot_Force = CheckBox_Plot_Force.CheckState
        Plot_Element_num = CheckBox_Element_Number.CheckState
        Plot_Node_num = CheckBox_Node_Number.CheckState
        Plot_Boundary = CheckBox_Plot_Boundary.CheckState
        Plot_Enriched_Node = CheckBox_Enriched_node.CheckState
        Plot_Coordina_Axis = CheckBox_Coor_Axis.CheckState
        Plot_Crack_Line = CheckBox_Plot_Crack_Line.CheckState
        Plot_Undeformed_Model = CheckBox_Plot_Undeformed_Model.CheckState
        If RadioButton_Backcolor_1.Checked = True Then
            BackGround_Clor = cls_Color.White
        ElseIf RadioButton_Backcolor_2.Checked = True Then
            BackGround_Clor = cls_Color.Black
        ElseIf RadioButton_Backcolor_3.Checked = True Then
            BackGround_Clor = cls_Color.Gray
        ElseIf RadioButton_Backcolor_4.Checked = True Then
            BackGround_Clor = cls_Color.Light_Blue
        End If
        If RadioButton_ContourColor_1.Checked = True Then
            Contour_Clor = 1
        ElseIf RadioButton_ContourColor_2.Checked = True Then
            Contour_Clor = 2
        ElseIf RadioButton_ContourColor_3.Checked = True Then
            Contour_Clor = 3
        ElseIf RadioButton_ContourColor_4.Checked = True Then
            Contour_Clor = 4
        End If

        ' OpenMode.Output creates or overwrites the file, so each apply rewrites all eleven
        ' entries.
        Dim setting_file_name As String = Application.StartupPath & "\" & "PhiPsi GUI.setting"
        FileOpen(101, setting_file_name, OpenMode.Output)
        Dim line_str As String
        ' Each line is KEY,value with a 13-character key; a CheckState concatenates as its number,
        ' so a checked box writes PLOT_ELEM_NUM,1.
        line_str = "PLOT_ELEM_NUM," & CheckBox_Element_Number.CheckState
        PrintLine(101, line_str)
        line_str = "PLOT_NODE_NUM," & CheckBox_Node_Number.CheckState
        PrintLine(101, line_str)
        line_str = "PLOT_FORCE_BB," & CheckBox_Plot_Force.CheckState
        PrintLine(101, line_str)
        line_str = "PLOT_BOUNDARY," & CheckBox_Plot_Boundary.CheckState
        PrintLine(101, line_str)
        ' The raw text box text is written here rather than Defor_Scale, so the file keeps exactly
        ' what the user typed.
        line_str = "MAGNIFI_FACTR," & TextBox_Mag_Factor.Text
        PrintLine(101, line_str)
        line_str = "PLOT_ENRICH_N," & CheckBox_Enriched_node.CheckState
        PrintLine(101, line_str)
        line_str = "PLOT_COR_AXIS," & CheckBox_Coor_Axis.CheckState
        PrintLine(101, line_str)
        line_str = "BACKGRO_COLOR," & BackGround_Clor
        PrintLine(101, line_str)
        line_str = "CONTOUR_COLOR," & Contour_Clor
        PrintLine(101, line_str)
        line_str = "PLOT_CRA_LINE," & CheckBox_Plot_Crack_Line.CheckState
        PrintLine(101, line_str)
        line_str = "PLOT_UDF_MODL," & CheckBox_Plot_Undeformed_Model.CheckState
        PrintLine(101, line_str)
        FileClose(101)


        Dim Current_Disp_File_name As String

        ' The displacement file for the current post-processing step is named by appending .disn_
        ' and the step, so Post_Step 3 gives a name ending in .disn_3.
        Current_Disp_File_name = Data_Full_File_name & ".disn_" & Post_Step
        ' Displacements are re-read with the new Defor_Scale only when that file exists and
        ' deformation plotting is enabled on the main form; otherwise a changed factor is not
        ' applied here.
        If My.Computer.FileSystem.FileExists(Current_Disp_File_name) And MainForm.ToolStripButton_Plot_Deformation.Enabled = True Then
            Call Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        End If

        ' Color_BackGround keeps the chosen colour for later drawing, and the main text box gets
        ' the same background as the picture box.
        If BackGround_Clor = cls_Color.White Then
            MainForm.PictureBox1.BackColor = Color.White
            Color_BackGround = Color.White
            MainForm.TextBox_Main.BackColor = Color_BackGround
        ElseIf BackGround_Clor = cls_Color.Black Then
            MainForm.PictureBox1.BackColor = Color.Black
            Color_BackGround = Color.Black
            MainForm.TextBox_Main.BackColor = Color_BackGround
        ElseIf BackGround_Clor = cls_Color.Gray Then
            MainForm.PictureBox1.BackColor = Color_Light_Gray
            Color_BackGround = Color_Light_Gray
            MainForm.TextBox_Main.BackColor = Color_BackGround
        ElseIf BackGround_Clor = cls_Color.Light_Blue Then
            MainForm.PictureBox1.BackColor = Color_Light_Blue
            Color_BackGround = Color_Light_Blue
            MainForm.TextBox_Main.BackColor = Color_BackGround
        End If

        ' Replots with the current Zoom, Move_H and Move_V so the view keeps its zoom and pan
        ' while showing the new settings.
        Call GUI_Window_Replot(Zoom, Move_H, Move_V)

        Me.Close()

        ' This still runs after Close because it writes to MainForm, not to this form.
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & _
          vbCrLf & "Save settings"

    End Sub


    ''' <summary>
    ''' Edits take effect only when Button1 copies the text into Defor_Scale.
    ''' </summary>
    Private Sub TextBox_Mag_Factor_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Mag_Factor.TextChanged

    End Sub

    Private Sub CheckBox_Plot_Force_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Plot_Force.CheckedChanged

    End Sub

    Private Sub CheckBox_Plot_Boundary_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Plot_Boundary.CheckedChanged

    End Sub

    Private Sub CheckBox_Enriched_node_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Enriched_node.CheckedChanged

    End Sub

    Private Sub CheckBox_Element_Number_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Element_Number.CheckedChanged

    End Sub

    ''' <summary>
    ''' The radio buttons are read only when Button1 is clicked, so toggling them does not repaint
    ''' the main window.
    ''' </summary>
    Private Sub RadioButton_Backcolor_1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Backcolor_1.CheckedChanged

    End Sub

    Private Sub GroupBox_Common_Setting_Enter(sender As Object, e As EventArgs) Handles GroupBox_Common_Setting.Enter

    End Sub

    Private Sub RadioButton_Backcolor_2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Backcolor_2.CheckedChanged

    End Sub

    Private Sub RadioButton_Backcolor_3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Backcolor_3.CheckedChanged

    End Sub

    Private Sub RadioButton_Backcolor_4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_Backcolor_4.CheckedChanged

    End Sub
End Class
