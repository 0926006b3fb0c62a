' Handles the main form's menu and toolbar events, all through form-level state that the handlers
' share. The Key_New_Project_* flags record which setup stages are done, and the Indicator_*
' values feed the status display. Zoom, Move_H and Move_V are reset to 0 before each redraw.
' Timer1 polls this state: it enables Solve once the required flags are 1, uses Stop's Enabled
' value as the sign that a kernel run is active, and enables the post-processing buttons once the
' first-step displacement file exists. New Project and Clear All put every flag and indicator back
' to 0, and the meshing and boundary/force handlers set flags to 1 again.
Option Explicit On

Imports System.IO
Imports System
Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports System.Security.Permissions
Imports System.Math
Imports System.Runtime.InteropServices
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts every stage flag and indicator back to 0 and disables the whole toolbar. It then turns
    ''' on only Analysis Settings, Clear All and Open Result, so the settings dialog becomes the
    ''' first step; Solve stays off until Timer1 sees the flags set again.
    ''' </summary>
    Private Sub Create_New_Project_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Create_New_Project_ToolStripMenuItem.Click
        Key_New_Project = 0 ' NO create new proj
        Key_New_Project_Model = 0
        Key_New_Project_Mesh = 0
        Key_New_Project_Boundary = 0
        Key_New_Project_Force = 0
        Key_New_Project_Material = 0
        Key_GUI_Keywords_file_Yes = 0
        '--------------------------------
        Indicator_Model = 0
        Indicator_Mesh = 0
        Indicator_Crack = 0
        Indicator_Keywords = 0
        Indicator_Solve = 0
        Indicator_Post = 0
        ' The display is refreshed after all six indicators are zeroed, so it shows the reset
        ' state straight away rather than on the next Timer1 tick.
        Update_Status_Indicators()
        '---------------------------------------------
        ToolStripDropDownButton_Model.Enabled = False
        ToolStripDropDown_Create_Crack.Enabled = False
        ToolStripDropDown_Boundary_and_Force.Enabled = False
        ToolStripDropDownButton_Analysis_Settings.Enabled = False
        ToolStripButton_Set_Post_Step.Enabled = False
        ToolStripButton_Plot_Deformation.Enabled = False
        ToolStripSplitButton_Contour.Enabled = False
        ToolStripSplitButton_Plot_Curve.Enabled = False
        ToolStripButton_Move_Left.Enabled = False
        ToolStripButton_Move_Right.Enabled = False
        ToolStripButton_Move_Up.Enabled = False
        ToolStripButton_Move_Down.Enabled = False
        ToolStripButton_List.Enabled = False
        ToolStripButton_Set_Post_Step.Enabled = False
        ToolStripButton_Plot_mesh.Enabled = False
        ToolStripButton_Solve.Enabled = False
        ToolStripSplitButton_Meshing.Enabled = False
        '-----------------------------------------------
        ToolStripDropDownButton_Analysis_Settings.Enabled = True
        ClearAllToolStripMenuItem.Enabled = True
        OpenResultToolStripMenuItem.Enabled = True
        Keywords_initialize()
        Clear_Model_info()
        Analysis_Settings.Show()
        ' The view offsets are zeroed before the axis, the info and the replot are drawn, so the
        ' cleared window is drawn at the default zoom and position.
        Zoom = 0
        Move_H = 0
        Move_V = 0
        Wind_Object = 0
        GUI_Window_PLOT_Coor_Axis()
        GUI_Window_PLOT_Info()
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        ' Each append raises TextChanged, whose handler moves the caret to the end and scrolls, so
        ' the newest message stays visible.
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Start to create a new PhiPsi project..."
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Analysis settings dialog opened."
    End Sub


    Private Sub ToolStripDropDownButton_Analysis_Settings_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Analysis_Settings.Click

    End Sub

    ''' <summary>
    ''' Reopens the settings dialog without resetting any flag, unlike New Project.
    ''' </summary>
    Private Sub AnalysisSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalysisSettingsToolStripMenuItem.Click
        Analysis_Settings.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Analysis settings dialog opened."
    End Sub

    Private Sub MaterialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MaterialToolStripMenuItem.Click
        Material_parameters_setting.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Material parameters settings dialog opened."
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Only Timer1 enables this button, and only while the step-1 displacement file exists.
    ''' </summary>
    Private Sub ToolStripButton_Set_Post_Step_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Set_Post_Step.Click
        Set_Post_Num.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Set post num dialog opened."
    End Sub

    Private Sub ToolStripDropDownButton_Open_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Open.Click

    End Sub

    Private Sub ToolStripDropDownButton_Model_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Model.Click

    End Sub

    ''' <summary>
    ''' Ends any active kernel run and deletes the result and control files, then does the same
    ''' flag, toolbar, view and indicator reset as New Project. Unlike New Project, it also leaves
    ''' Analysis Settings and Clear All disabled.
    ''' </summary>
    Private Sub ClearAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllToolStripMenuItem.Click
        '1.Clear result files
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Trying to clear all data..."
        ' The kernel process is touched only while Stop is enabled, because that is the only state
        ' in which a run has been started and Proc_Fortran_Kernal refers to it. The run is ended
        ' before its files are deleted, and Stop is switched off so that Timer1 does not take the
        ' end of the run for a finished solve and enable Solve again.
        If ToolStripButton_Stop.Enabled Then
            If Not Proc_Fortran_Kernal.HasExited Then
                Proc_Fortran_Kernal.Kill()
                Proc_Fortran_Kernal.WaitForExit()
                TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Fortran kernal killed."
            End If
            ToolStripButton_Stop.Enabled = False
        End If
        ' The control file is deleted only when it exists, because
        ' My.Computer.FileSystem.DeleteFile throws when the file is missing.
        Clear_Result_Files_of_Current_Project()
        If My.Computer.FileSystem.FileExists(Name_Control_File) Then
            My.Computer.FileSystem.DeleteFile(Name_Control_File)
        End If
        '2.Clear key var
        Key_New_Project = 0
        Key_New_Project_Model = 0
        Key_New_Project_Mesh = 0
        Key_New_Project_Boundary = 0
        Key_New_Project_Force = 0
        Key_New_Project_Material = 0
        Key_GUI_Keywords_file_Yes = 0
        '3.Clear all toolstrips
        ToolStripDropDownButton_Model.Enabled = False
        ToolStripDropDown_Create_Crack.Enabled = False
        ToolStripDropDown_Boundary_and_Force.Enabled = False
        ToolStripDropDownButton_Analysis_Settings.Enabled = False
        ToolStripButton_Set_Post_Step.Enabled = False
        ToolStripButton_Plot_Deformation.Enabled = False
        ToolStripSplitButton_Contour.Enabled = False
        ToolStripSplitButton_Plot_Curve.Enabled = False
        ToolStripButton_Move_Left.Enabled = False
        ToolStripButton_Move_Right.Enabled = False
        ToolStripButton_Move_Up.Enabled = False
        ToolStripButton_Move_Down.Enabled = False
        ToolStripButton_List.Enabled = False
        ToolStripButton_Set_Post_Step.Enabled = False
        ToolStripButton_Plot_mesh.Enabled = False
        ' Clear All disables Solve, as the new-project reset does. Timer1 switches it back on
        ' only after every required flag is 1 again.
        ToolStripButton_Solve.Enabled = False
        ToolStripSplitButton_Meshing.Enabled = False
        '4.Clear screen and replot.
        Zoom = 0
        Move_H = 0
        Move_V = 0
        Wind_Object = 0
        GUI_Window_PLOT_Coor_Axis()
        GUI_Window_PLOT_Info()
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "GUI window cleared."
        ' Clear All disables itself; the New Project handler is what turns it back on.
        ClearAllToolStripMenuItem.Enabled = False
        Keywords_initialize()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "All keywords initialized."
        '------------------------------------------------------------------------
        Indicator_Model = 0
        Indicator_Mesh = 0
        Indicator_Crack = 0
        Indicator_Keywords = 0
        Indicator_Solve = 0
        Indicator_Post = 0
        ' VB names are not case-sensitive, so this calls the same Update_Status_Indicators used
        ' elsewhere.
        UPdate_Status_Indicators()
        '-------------------------------
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Clear done."
    End Sub

    ''' <summary>
    ''' Kills the kernel if it is still running, but does not wait for it to exit, unlike Clear All.
    ''' Solve is enabled here whatever the project flags are. Stop is turned off first, so Timer1's
    ''' run-end branch does not handle this stop again.
    ''' </summary>
    Private Sub ToolStripButton_Stop_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Stop.Click
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Trying to stop PhiPsi Fortran kernal..."
        If Not Proc_Fortran_Kernal.HasExited Then
            Proc_Fortran_Kernal.Kill()
            TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "PhiPsi Fortran kernal killed."
        End If
        ToolStripButton_Stop.Enabled = False
        ToolStripButton_Solve.Enabled = True
    End Sub

    ''' <summary>
    ''' Polling loop. Steps 0 and 1 branch on Stop.Enabled, which the handlers use as the sign that
    ''' a run is active. Step 0 can only enable Solve and never disables it; disabling is left to
    ''' New Project and Clear All.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '0.
        If Not (ToolStripButton_Stop.Enabled) Then
            ' Five flags are tested, and Key_New_Project_Force is not one of them, so a force is
            ' not required. For example, with project, model, mesh and boundary at 1 but material
            ' at 0, Solve keeps whatever state it already has.
            If Key_New_Project = 1 And Key_New_Project_Model = 1 _
               And Key_New_Project_Mesh = 1 And Key_New_Project_Boundary = 1 _
               And Key_New_Project_Material = 1 Then
                ToolStripButton_Solve.Enabled = True
            End If
        End If
        '1.
        If ToolStripButton_Stop.Enabled Then
            ' When a run ends by itself, the next tick after HasExited becomes true swaps Stop off
            ' and Solve on.
            If Proc_Fortran_Kernal.HasExited Then
                ToolStripButton_Stop.Enabled = False
                ToolStripButton_Solve.Enabled = True
            End If
        End If
        '2.Update status indicators
        Update_Status_Indicators()
        '3. Show memeory usage
        Dim mProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        ' WorkingSet is in bytes, so dividing twice by 1024 gives megabytes: 157286400 bytes
        ' becomes 150. CInt rounds to a whole number, and Str puts a leading space before a
        ' positive number, so the label reads " 150 M".
        Memory_Usage = mProc.WorkingSet / 1024 / 1024
        Label_Memory_Usage.Text = Str(CInt(Memory_Usage)) & " M"
        '4.
        Dim FileName_disp_Step1 As String
        ' While Data_Full_File_name is empty, the post-processing buttons keep their current
        ' state. Otherwise they follow whether the step-1 file exists: for a name "work\model" the
        ' file checked is "work\model.disn_1".
        If Not (Data_Full_File_name = "") Then
            FileName_disp_Step1 = Data_Full_File_name & ".disn_1"
            If My.Computer.FileSystem.FileExists(FileName_disp_Step1) Then
                ToolStripButton_Set_Post_Step.Enabled = True
                ToolStripButton_Plot_Deformation.Enabled = True
                ToolStripSplitButton_Contour.Enabled = True
            Else
                ToolStripButton_Set_Post_Step.Enabled = False
                ToolStripButton_Plot_Deformation.Enabled = False
                ToolStripSplitButton_Contour.Enabled = False
            End If
        End If

    End Sub


    Private Sub GroupBox_Main_Enter(sender As Object, e As EventArgs) Handles GroupBox_Main.Enter

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBox_Main_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Main.TextChanged
        ' A SelectionStart past the end of the text is clamped to the text length, so the caret
        ' lands after the last character and ScrollToCaret brings the newest line into view.
        TextBox_Main.SelectionStart = TextBox_Main.Text.Length + 1
        TextBox_Main.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Builds the start info for the help PDF under the application folder's documents directory
    ''' and hands it to Open_With_System before Start. Close and Dispose release only this Process
    ''' object; they do not close the viewer that was launched.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        Dim proc_Pdf_Manual As Process = Nothing
        Try
            proc_Pdf_Manual = New Process
            '-----------------------------------------
            proc_Pdf_Manual.StartInfo.FileName = Application.StartupPath & "\documents\PhiPsi_GUI_Help_Manual.pdf"
            proc_Pdf_Manual.StartInfo.CreateNoWindow = True
            Open_With_System(proc_Pdf_Manual.StartInfo)
            proc_Pdf_Manual.Start()
            '-----------------------------------------
            proc_Pdf_Manual.Close()
            proc_Pdf_Manual.Dispose()
        Catch ex As Exception
            proc_Pdf_Manual.Close()
            proc_Pdf_Manual.Dispose()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the help manual handler, for the keywords manual PDF.
    ''' </summary>
    Private Sub PhiPsiKeywordsManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhiPsiKeywordsManualToolStripMenuItem.Click
        Dim proc_Pdf_Manual As Process = Nothing
        Try
            proc_Pdf_Manual = New Process
            '-----------------------------------------
            proc_Pdf_Manual.StartInfo.FileName = Application.StartupPath & "\documents\PhiPsi_Keywords_Manual.pdf"
            proc_Pdf_Manual.StartInfo.CreateNoWindow = True
            Open_With_System(proc_Pdf_Manual.StartInfo)
            proc_Pdf_Manual.Start()
            '-----------------------------------------
            proc_Pdf_Manual.Close()
            proc_Pdf_Manual.Dispose()
        Catch ex As Exception
            proc_Pdf_Manual.Close()
            proc_Pdf_Manual.Dispose()
            Throw ex
        End Try
    End Sub

    Private Sub OpenResultToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenResultToolStripMenuItem.Click
        ' The work directory opens in the system's file browser, as the Help items open their files.
        Dim Info As New ProcessStartInfo(Work_Directory)
        Open_With_System(Info)
        Process.Start(Info)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Work directory opened: " & Work_Directory
    End Sub

    ''' <summary>
    ''' The interpreter path is only checked for existence. The process is started with the script's
    ''' path as FileName, not with python.exe.
    ''' </summary>
    Private Sub PythonTool1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PythonTool1ToolStripMenuItem.Click
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Trying to run python tool to clear all results file."
        If My.Computer.FileSystem.FileExists("C:\Python27\python.exe") Then
            Dim proc_Pdf_Manual As Process = Nothing
            Try
                proc_Pdf_Manual = New Process
                '-----------------------------------------
                proc_Pdf_Manual.StartInfo.FileName = Application.StartupPath & "\python\PhiPsi_Results_File_Deleter_Directly.py"
                proc_Pdf_Manual.StartInfo.CreateNoWindow = True
                proc_Pdf_Manual.Start()
                '-----------------------------------------
                proc_Pdf_Manual.Close()
                proc_Pdf_Manual.Dispose()
            Catch ex As Exception
                proc_Pdf_Manual.Close()
                proc_Pdf_Manual.Dispose()
                Throw ex
            End Try
        Else
            ' The box offers OK and Cancel, but the result is not read, so either button only
            ' closes it and the log line follows.
            MessageBox.Show("WARNING :: can not find python.exe in C:\Python27!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Can not fild python.exe, maybe it has not been installed!"
        End If
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.ButtonClick

    End Sub

    Private Sub ToolStripSplitButton_Help_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton_Help.ButtonClick

    End Sub

    ''' <summary>
    ''' The dialogs here are opened with Show, not ShowDialog, so the main form stays usable and
    ''' Timer1 keeps polling while they are open.
    ''' </summary>
    Private Sub CreateCrackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateCrackToolStripMenuItem.Click
        Create_Crack.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Create crack dialog opened."
    End Sub

    Private Sub CreateInclusionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateInclusionToolStripMenuItem.Click
        Create_Inclusion.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Create inclusion dialog opened."
    End Sub

    Private Sub CreateVoidToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateVoidToolStripMenuItem.Click
        Create_Void.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Create void dialog opened."
    End Sub

    Private Sub CreateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateToolStripMenuItem.Click
        Create_Polygon.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Create polygon model dialog opened."
    End Sub

    ''' <summary>
    ''' Runs the four-vertex generator and returns early for any other vertex count. On success it
    ''' enables Plot mesh, reads and draws the mesh for 2-D types 1 and 2, and then sets the
    ''' project, model and mesh flags. Last, it writes the boundary and force files for the same
    ''' data file name.
    ''' </summary>
    Private Sub PerformMeshingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerformMeshingToolStripMenuItem.Click
        '1.Show menssage.
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Meshing in process..."
        '2.Meshing
        ' The generator meshes a 4-vertex polygon and warns of more or fewer vertices. No other
        ' count is meshed, read or plotted.
        Mesh_Generator_Polygon_4_Vertices()
        ' The early return comes before any flag is set or Plot mesh is enabled, so a failed
        ' meshing leaves the mesh flag as it was for Timer1.
        If num_Model_Polygon_Vertex <> 4 Then
            Exit Sub
        End If
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Meshing done."
        '3.Show plot mesh.
        ToolStripButton_Plot_mesh.Enabled = True
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting mesh..."
        ' The view is reset and the surface is cleared to the background colour before drawing, so
        ' nothing from the previous plot remains under the mesh.
        Gra.Clear(Color_BackGround)
        If Key_Type_2D = 1 Or Key_Type_2D = 2 Then
            Read_Elements_and_Nodes(Data_Full_File_name)
            GUI_Window_PLOT_Mesh(Zoom, Move_H, Move_V)
        End If
        If Key_Dimension = 3 Then
        End If
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
        '4. Set key control vars.
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Mesh = 1
        Create_Boundary_and_Force_Files_for_New_Project(Data_Full_File_name)
    End Sub

    ''' <summary>
    ''' Opens the mesh size dialog without a log message or a flag change.
    ''' </summary>
    Private Sub SetMeshSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetMeshSizeToolStripMenuItem.Click
        Set_Mesh_Size.Show()
    End Sub

    ''' <summary>
    ''' Redraws only the model geometry, with the view reset and the surface cleared first; no flags
    ''' change.
    ''' </summary>
    Private Sub PlotModelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlotModelToolStripMenuItem.Click
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting model..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Model(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    ''' <summary>
    ''' The flags are set as soon as the dialog is shown, not when it is confirmed. Because Show
    ''' does not block, opening the dialog is enough for Timer1 to count the boundary stage as done.
    ''' The same holds for the other three fix handlers.
    ''' </summary>
    Private Sub Fix_point_x_SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fix_point_x_SettingToolStripMenuItem.Click
        Boundary_and_Force_Fix_Point_x_Freedom.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Boundary = 1
    End Sub

    Private Sub Fix_point_y_SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fix_point_y_SettingToolStripMenuItem.Click
        Boundary_and_Force_Fix_Point_y_Freedom.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Boundary = 1
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub

    ''' <summary>
    ''' Converts the screen cursor position by subtracting the form's outer Left/Top and
    ''' PictureBox1's Left/Top. With the cursor at (500,300), the form at (100,50) and the picture
    ''' box at (20,40), the labels show 380 and 210.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        '* Mouse position
        GetCursorPos(mousepos)
        Mouse_Position_x = mousepos.X - Me.Left - PictureBox1.Left
        Mouse_Position_y = mousepos.Y - Me.Top - PictureBox1.Top
        Label_Mouse_x.Text = Mouse_Position_x
        Label_Mouse_y.Text = Mouse_Position_y
    End Sub

    Private Sub Fix_line_x_SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fix_line_x_SettingToolStripMenuItem.Click
        Boundary_and_Force_Fix_Line_x_Freedom.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Boundary = 1
    End Sub

    Private Sub Fix_line_y_SettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Fix_line_y_SettingToolStripMenuItem.Click
        Boundary_and_Force_Fix_Line_y_Freedom.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Boundary = 1
    End Sub

    ''' <summary>
    ''' The force handlers set Key_New_Project_Force, which New Project and Clear All reset but
    ''' Timer1's Solve check does not read.
    ''' </summary>
    Private Sub Apply_force_point_x_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Apply_force_point_x_ToolStripMenuItem.Click
        Boundary_and_Force_Force_Point_x.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Force = 1
    End Sub

    Private Sub Apply_force_point_y_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Apply_force_point_y_ToolStripMenuItem.Click
        Boundary_and_Force_Force_Point_y.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Force = 1
    End Sub

    Private Sub Apply_pressure_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Apply_pressure_ToolStripMenuItem.Click
        Boundary_and_Force_Pressure.Show()
        Key_New_Project = 1
        Key_New_Project_Model = 1
        Key_New_Project_Force = 1
    End Sub

    Private Sub OpenMainControlFileToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles OpenMainControlFileToolStripMenuItem.Click

    End Sub


    '-----------------------------------------------
    Private Sub Dis_Contour_x_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Dis_Contour_x_ToolStripMenuItem.Click
        ' Key_to_Plot_Node_Contour chooses the quantity to draw: 1 here for x displacement, and 3,
        ' 4, 5 and 6 in the stress handlers below for x, y, xy and Mises stress.
        Key_to_Plot_Node_Contour = 1
        ' The data file name is rebuilt with surrounding spaces trimmed, so " work" and "model "
        ' give "work\model". This also changes the name Timer1 uses for its step-1 file check.
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of displacement in x direction..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub
    Private Sub stress_x_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles stress_x_ToolStripMenuItem.Click
        Key_to_Plot_Node_Contour = 3
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        ' The stress handlers read displacement before stress, both for the current Post_Step and
        ' Defor_Scale, and then reset the view and clear the surface before drawing the contour.
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Read_Nodal_Stress(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of stress in x direction..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub
    Private Sub stress_y_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles stress_y_ToolStripMenuItem.Click
        Key_to_Plot_Node_Contour = 4
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Read_Nodal_Stress(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of stress in y direction..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    Private Sub stress_xy_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles stress_xy_ToolStripMenuItem.Click
        Key_to_Plot_Node_Contour = 5
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Read_Nodal_Stress(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of stress xy..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    Private Sub stress_mises_ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles stress_mises_ToolStripMenuItem.Click
        Key_to_Plot_Node_Contour = 6
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Read_Nodal_Stress(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of Mises stress..."
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    Private Sub ToolStripDropDown_Boundary_and_Force_Click(sender As Object, e As EventArgs) Handles ToolStripDropDown_Boundary_and_Force.Click

    End Sub

    Private Sub ApplyGravityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyGravityToolStripMenuItem.Click
        ' Unlike the boundary and force handlers, which only set flags, gravity writes the
        ' keywords file straight away with Key_Gravity set to 1.
        Key_Gravity = 1
        Write_Keywords_File()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Apply force..."
    End Sub

End Class
