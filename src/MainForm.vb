' Main window of a fracture-analysis GUI: it loads display settings at startup, opens a keywords
' file and reads its mesh and boundary data, launches the Fortran kernel as a separate process,
' and draws meshes, deformations and contours into an off-screen bitmap. Handlers share
' module-level state instead of passing values: Work_Directory and Filename build
' Data_Full_File_name, while Zoom, Move_H and Move_V hold the current view. Gra draws on Bmp, so
' Load and Resize must create both before any replot, and plot handlers clear Gra with
' Color_BackGround before drawing. Every action appends a line to TextBox_Main, which serves as a
' running log.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Show is modeless, so the main window stays usable while the about form is open.
        About.Show()    'Show the about form.
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "About dialog opened."
    End Sub


    Private Sub Dis_Contour_y_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Dis_Contour_y_ToolStripMenuItem.Click
        ' The contour plotter reads this key to choose which nodal quantity to colour; 2 is the
        ' value this handler uses for the y displacement.
        Key_to_Plot_Node_Contour = 2
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        ' Displacements are read for the step in Post_Step and multiplied by Defor_Scale, which
        ' Load takes from the MAGNIFI_FACTR setting.
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        ' The view is reset so a new contour always starts unzoomed and centred.
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting contour of displacement in y direction..."
        ' Clearing first stops the new contour from being drawn over whatever the bitmap already
        ' holds.
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Contour(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

#Region "MainForm resizes."
    Private Sub MainForm_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        ' The window, the OpenGL control and the log box are laid out with fixed margins. For
        ' example, a 1000 by 700 form gives a 960 by 531 drawing area, a 612-wide log box at (10,
        ' 566) and the group box at (625, 559).
        CW = Width
        CH = Height
        Wind_Width = CW - 40
        Wind_Hight = CH - 169
        PictureBox1.Width = Wind_Width
        PictureBox1.Height = Wind_Hight
        SimpleOpenGlControl1.Width = Wind_Width
        SimpleOpenGlControl1.Height = Wind_Hight
        ' The bitmap is rebuilt at the new size, and Gra is rebound to it because the old Graphics
        ' still points at the previous bitmap. Math.Abs keeps the Bitmap constructor from
        ' receiving a negative size when the form is shrunk below the margins.
        Bmp = New Bitmap(Math.Abs(Wind_Width), Math.Abs(Wind_Hight))
        Gra = Graphics.FromImage(Bmp)

        ' Only a loaded 2D model (type 1 or 2) is redrawn here, using the current zoom and pan so
        ' the view survives the resize.
        If (Key_Type_2D = 1 Or Key_Type_2D = 2) Then
            Gra.Clear(Color_BackGround)
            GUI_Window_Replot(Zoom, Move_H, Move_V)
        End If

        ' A 3D model is redrawn by the OpenGL path rather than through Gra.
        If (Key_Dimension = 3) Then
            OpenGL_Replot()
        End If
        TextBox_Main.Width = CW - 388
        TextBox_Main.Location = New Point(10, CH - 134)
        GroupBox_Main.Location = New Point(CW - 375, CH - 141)

    End Sub
#End Region

#Region "MainForm loads."
    Private Sub MainForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The settings file must sit next to the executable; OpenText throws if it is absent, and
        ' Load then stops before any layout is done.
        Dim File_Path_Name As String = Application.StartupPath & "\" & "PhiPsi GUI.setting"
        Using SR As IO.TextReader = IO.File.OpenText(File_Path_Name)
            Dim rLine As String
            rLine = SR.ReadLine
            ' Read the rest of the file until the end of the file is encountered.  
            Do While rLine IsNot Nothing
                ' Blank lines are skipped. Every other line must be "KEY,value", with a key of at
                ' least 13 characters, because only its first 13 characters are compared.
                If (Trim(rLine) <> "") Then
                    Dim my_entries() As String = Split(Trim(rLine), ",")
                    ' Unknown keys fall through to the empty Else and are ignored. If a key
                    ' repeats, the value read last wins.
                    If (my_entries(0).Substring(0, 13) = "MAGNIFI_FACTR") Then
                        Defor_Scale = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_ELEM_NUM") Then
                        Plot_Element_num = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_NODE_NUM") Then
                        Plot_Node_num = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_FORCE_BB") Then
                        Plot_Force = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_BOUNDARY") Then
                        Plot_Boundary = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_ENRICH_N") Then
                        Plot_Enriched_Node = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "BACKGRO_COLOR") Then
                        BackGround_Clor = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "CONTOUR_COLOR") Then
                        Contour_Clor = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_COR_AXIS") Then
                        Plot_Coordina_Axis = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_CRA_LINE") Then
                        Plot_Crack_Line = Convert.ToDouble(my_entries(1))
                    ElseIf (my_entries(0).Substring(0, 13) = "PLOT_UDF_MODL") Then
                        Plot_Undeformed_Model = Convert.ToDouble(my_entries(1))
                    Else
                    End If
                End If
                rLine = SR.ReadLine
            Loop
        End Using


        ' The OpenGL control starts hidden, so the PictureBox is the visible drawing surface until
        ' a 3D view is needed.
        SimpleOpenGlControl1.Visible = False


        ' The numeric BACKGRO_COLOR setting picks the background shared by the picture box, the
        ' log box and later Gra.Clear calls. A value matching none of the four leaves
        ' Color_BackGround unchanged.
        If (BackGround_Clor = cls_Color.White) Then
            PictureBox1.BackColor = Color.White
            TextBox_Main.BackColor = Color.White
            Color_BackGround = Color.White
        ElseIf (BackGround_Clor = cls_Color.Black) Then
            PictureBox1.BackColor = Color.Black
            TextBox_Main.BackColor = Color.Black
            Color_BackGround = Color.Black
        ElseIf (BackGround_Clor = cls_Color.Gray) Then
            PictureBox1.BackColor = Color_Light_Gray
            TextBox_Main.BackColor = Color_Light_Gray
            Color_BackGround = Color_Light_Gray
        ElseIf (BackGround_Clor = cls_Color.Light_Blue) Then
            PictureBox1.BackColor = Color_Light_Blue
            TextBox_Main.BackColor = Color_Light_Blue
            Color_BackGround = Color_Light_Blue
        Else

        End If

        CW = Width
        CH = Height
        ' IW and IH keep the form size at load time, while CW and CH are updated again on every
        ' resize.
        IW = Width
        IH = Height

        ' Same layout arithmetic as in MainForm_Resize, repeated here because Resize is not relied
        ' on to have run before the first plot.
        Wind_Width = CW - 40
        Wind_Hight = CH - 169
        PictureBox1.Width = Wind_Width
        PictureBox1.Height = Wind_Hight
        TextBox_Main.Width = CW - 388
        TextBox_Main.Location = New Point(10, CH - 134)
        GroupBox_Main.Location = New Point(CW - 375, CH - 141)


        Wind_Width = CW - 40
        Wind_Hight = CH - 169
        SimpleOpenGlControl1.Width = Wind_Width
        SimpleOpenGlControl1.Height = Wind_Hight

        ' Unlike Resize, no Math.Abs is applied here, so this assumes the form opens larger than
        ' the 40 by 169 margins.
        Bmp = New Bitmap(Wind_Width, Wind_Hight)
        Gra = Graphics.FromImage(Bmp)
        Path_PhiPsi_GUI_bin = Application.StartupPath 'Initial the app path.
        Wind_Object = 0
        ' Post-processing starts at step 1 until the user picks another step.
        Post_Step = 1

        ' Moving the caret to the end and scrolling keeps the latest log line in view.
        TextBox_Main.SelectionStart = TextBox_Main.Text.Length + 1
        TextBox_Main.ScrollToCaret()

        ' All six workflow indicators start at 0 and are then pushed to the status display in one
        ' call.
        Indicator_Model = 0
        Indicator_Mesh = 0
        Indicator_Crack = 0
        Indicator_Keywords = 0
        Indicator_Solve = 0
        Indicator_Post = 0
        Update_Status_Indicators()
        Clear_Model_info()

    End Sub
#End Region

    Private Sub ToolStripButton_Setting_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Setting.Click
        Settings.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Setting dialog opened."
    End Sub

    Private Sub OpenMainControlFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenMainControlFileToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog

        ' The flag is cleared before the dialog opens and set back to 1 only after a file is
        ' chosen, so a cancelled open leaves it at 0.
        Key_GUI_Keywords_file_Yes = 0
        ofd.Title = "Open keywords file"
        'Default file name:
        ofd.FileName = "example.kpp"
        'Filter:
        ofd.Filter = "PhiPsi关键字文件|*.kpp"
        ofd.FilterIndex = 2
        'Restore current directory:
        ofd.RestoreDirectory = True
        ofd.ShowReadOnly = True
        ofd.ReadOnlyChecked = True
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True
        ofd.AddExtension = True
        ofd.ValidateNames = True

        ' Show the dialog.  
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Keywords and model info are reset before reading, so nothing from a previously
            ' opened file carries over.
            Keywords_initialize()
            Clear_Model_info()

            Update_Status_Indicators()
            ' Model, crack, load, analysis and plotting tools are disabled here. Of these, only
            ' Set_Post_Step is turned back on below, together with List, and the 3D branch turns
            ' Model back on.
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
            ToolStripSplitButton_Meshing.Enabled = False

            Name_Control_File = ofd.FileName
            Name_Control_File_no_Folder = ofd.SafeFileName
            Key_GUI_Keywords_file_Yes = 1
            ' The whole file is kept as text in Content_Keywords_file, in addition to being parsed
            ' by Read_Keywords_File.
            Content_Keywords_file = System.IO.File.ReadAllText(Name_Control_File)

            Read_Keywords_File()

            ToolStripButton_List.Enabled = True
            ToolStripButton_Set_Post_Step.Enabled = True

            ' Work_Directory and Filename are set while the keywords file is read, so the data
            ' path can only be built after that call.
            Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
            ' Where Read_Keywords_File found no *.elem or *.node file it has warned, and the open goes
            ' on without reading the mesh and boundary files.
            Dim Mesh_Found As Boolean = My.Computer.FileSystem.FileExists(Data_Full_File_name & ".elem") And My.Computer.FileSystem.FileExists(Data_Full_File_name & ".node")
            ' Mesh and boundary files are read only when both .elem and .node exist. The And in
            ' Mesh_Found evaluates both checks, so both files are always looked up.
            If (Key_Type_2D = 1 Or Key_Type_2D = 2) And Mesh_Found Then
                Read_Elements_and_Nodes(Data_Full_File_name)
                Read_Boundary_and_Force(Data_Full_File_name)
            End If
            If (Key_Dimension = 3) Then
                ' The user is warned, but the 3D mesh is still read when found and the Model menu
                ' is enabled.
                MessageBox.Show("WARNING :: 3D problem is not supported yet!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
                If Mesh_Found Then
                    Read_Elements_and_Nodes_3D(Data_Full_File_name)
                    Read_Boundary_and_Force_3D(Data_Full_File_name)
                End If
                ToolStripDropDownButton_Model.Enabled = True
            End If
            ' The coordinate axes and model info are drawn before the replot, using whatever Zoom
            ' and pan are currently stored.
            Wind_Object = 0
            GUI_Window_PLOT_Coor_Axis()
            GUI_Window_PLOT_Info()
            GUI_Window_Replot(Zoom, Move_H, Move_V)


            TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Successfully open existing keywords file: " + Name_Control_File_no_Folder
        End If
        ofd.Dispose()
        ' These two menu items are enabled even when the dialog was cancelled.
        ClearAllToolStripMenuItem.Enabled = True
        OpenResultToolStripMenuItem.Enabled = True
    End Sub

    Private Sub ToolStripButton_Solve_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Solve.Click
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Trying to start PhiPsi fortran kernal..."
        ' Stop is enabled only once the launch succeeds. The exit handler relies on Stop being
        ' enabled to know that Proc_Fortran_Kernal was set.
        ToolStripButton_Solve.Enabled = False
        ' The kernel executable is looked for in the GUI's own folder, which is also its working
        ' directory.
        Dim Info As ProcessStartInfo = New ProcessStartInfo
        Info.FileName = Application.StartupPath + "\" + "PhiPsi_Win64.exe"
        Dim File_PhiPsi As String
        ' The control-file path is wrapped in double quotes so a path with spaces reaches the
        ' kernel as one argument, giving for example -i "C:\work\model.kpp".
        File_PhiPsi = """"
        File_PhiPsi = File_PhiPsi & Name_Control_File & """"
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & File_PhiPsi
        Info.Arguments = "-i " & File_PhiPsi
        Info.WorkingDirectory = Application.StartupPath
        Info.WindowStyle = ProcessWindowStyle.Normal
        ' Process.Start returns at once. The GUI does not wait for the kernel, which runs in its
        ' own normal window.
        Proc_Fortran_Kernal = Process.Start(Info)
        ToolStripButton_Stop.Enabled = True
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "PhiPsi fortran kernal Is runing..."
        ' Results of a new run are viewed from step 1.
        Post_Step = 1
    End Sub

    Private Sub ToolStripButton_List_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_List.Click
        List.Show()
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "List the keywords file."
    End Sub

    Private Sub ToolStripButton_Zoom_In_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Zoom_In.Click
        ' Zoom moves one level per click and is clamped at 5, so repeated clicks past the limit
        ' only replot the same view.
        Zoom = Zoom + 1
        If (Zoom > 5) Then
            Zoom = 5
        End If
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Zoom In And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Zoom_Out_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Zoom_Out.Click
        ' Zoom is clamped at -5, so together with Zoom In it stays in the range -5 to 5.
        Zoom = Zoom - 1
        If (Zoom < -5) Then Zoom = -5
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Zoom out And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Move_Left_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Move_Left.Click
        ' Horizontal pan is one step per click and stays within -5 to 5, the same limits as zoom.
        Move_H = Move_H - 1
        If (Move_H < -5) Then Move_H = -5
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Move left And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Move_Right_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Move_Right.Click
        ' The step cannot go past 5; a click at the limit still replots.
        Move_H = Move_H + 1
        If (Move_H > 5) Then Move_H = 5
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Move right And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Move_Down_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Move_Down.Click
        ' Vertical pan decreases downward and is clamped at -5.
        Move_V = Move_V - 1
        If (Move_V < -5) Then Move_V = -5
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Move down And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Move_Up_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Move_Up.Click
        ' Vertical pan increases upward and is clamped at 5.
        Move_V = Move_V + 1
        If (Move_V > 5) Then Move_V = 5
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Move up And replot the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Zoom_fit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Zoom_fit.Click
        ' Resetting zoom and both pans to 0 gives the default framing used by the plot handlers.
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Zoom To fit the GUI window..."
        GUI_Window_Replot(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Replot done."
    End Sub

    Private Sub ToolStripButton_Screen_Shot_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Screen_Shot.Click
        ' A screenshot is saved only when a working directory and file name are known. Otherwise
        ' the click does nothing and logs nothing.
        If (Work_Directory <> "" And Filename <> "") Then
            ' The image goes into the model's working directory, named after the model plus a
            ' year-month-day-hour-minute-second stamp, so each save gets a new file unless two
            ' fall within the same second.
            Dim Name_Image As Object = Trim(Work_Directory) & "\" & Trim(Filename) & "_" & Date.Now.ToString("yy-M-d-H-m-s") & ".png"
            ' The image goes through a file stream, whose path is mapped like every other file's.
            Using Shot As IO.Stream = IO.File.Create(Name_Image)
                ' This saves the image currently shown in PictureBox1 as PNG.
                PictureBox1.Image.Save(Shot, Imaging.ImageFormat.Png)
            End Using
            TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Screenshot saved: " + Name_Image
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If (ToolStripButton_Stop.Enabled = True) Then
            ' Kill is called only if the kernel is still running; a process that has already
            ' finished is left alone.
            If (Proc_Fortran_Kernal.HasExited = False) Then
                Proc_Fortran_Kernal.Kill()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Plot_mesh_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Plot_mesh.Click
        ' Plotting the mesh always resets the view to unzoomed and centred.
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting mesh..."
        ' Gra is cleared for every model, but the mesh is drawn only for Key_Type_2D 1 or 2.
        Gra.Clear(Color_BackGround)
        If (Key_Type_2D = 1 Or Key_Type_2D = 2) Then
            GUI_Window_PLOT_Mesh(Zoom, Move_H, Move_V)
        End If
        If (Key_Dimension = 3) Then
        End If
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    Private Sub ToolStripButton_Plot_Deformation_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Plot_Deformation.Click
        ' The path is rebuilt on each click from the current Work_Directory and Filename.
        Data_Full_File_name = Trim(Work_Directory) & "\" & Trim(Filename)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Reading dispalcement results..."
        ' Deformed coordinates come from the Post_Step results scaled by Defor_Scale, so changing
        ' the step or the factor takes effect on the next click.
        Read_Nodal_Disp(Data_Full_File_name, Post_Step, Defor_Scale)
        Zoom = 0
        Move_H = 0
        Move_V = 0
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plotting deformed mesh..."
        ' The bitmap is cleared before drawing, so the deformed mesh replaces the previous picture
        ' instead of overlaying it.
        Gra.Clear(Color_BackGround)
        GUI_Window_PLOT_Deformation(Zoom, Move_H, Move_V)
        TextBox_Main.Text = TextBox_Main.Text & vbCrLf & "Plot done."
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub
End Class
