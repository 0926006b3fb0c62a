''' <summary>
''' Moves analysis settings between this dialog's controls and shared variables declared outside the
''' class. Load may first call Read_Keywords_File, then fills each control from those variables,
''' with defaults where they are empty. Button1 reverses the mapping, makes sure the working
''' directory exists, and writes the keywords file and closes only if no stored warning changed
''' DialogResult. Button3 only fills the directory text box, and Button2 closes the form without
''' copying anything back.
''' </summary>
Public Class Analysis_Settings

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub RadioButton_Dimension3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton_Dimension3.CheckedChanged

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Nothing is copied into the shared variables, so they keep the values from the last
        ' successful Save or Load.
        Me.Close()
    End Sub

    Private Sub TextBox_Basic_Filename_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Basic_Filename.TextChanged

    End Sub

    Private Sub TextBox_Basic_Word_Directory_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Basic_Word_Directory.TextChanged

    End Sub

    ''' <summary>
    ''' Each Save starts from DialogResult None. Any warning whose result is stored in DialogResult
    ''' stops the file write and the close further down, whichever button the user presses.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.None
        ' The keywords file sits in the application's startup folder, not the working directory:
        ' "example.kpp" becomes StartupPath & "\example.kpp". Both names are set before the
        ' emptiness check, so an empty box still leaves Name_Control_File ending in "\".
        Name_Control_File_no_Folder = Trim(TextBox_keywords_file.Text)
        Name_Control_File = Application.StartupPath + "\" + Name_Control_File_no_Folder

        If Trim(TextBox_keywords_file.Text) = "" Then
            DialogResult = MessageBox.Show("WARNING :: Fileneme of keywords file has not been defined!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
        Else
            Dim Temp_String As String
            Temp_String = Trim(TextBox_keywords_file.Text)
            ' The comparison is exact and case-sensitive, so "model.KPP" also warns. This
            ' warning's result is not stored, so it does not stop the save.
            If Strings.Right(Temp_String, 4) <> ".kpp" Then
                MessageBox.Show("WARNING ::  Extension of keywords file name must be *.kpp!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
            End If
        End If

        If Trim(TextBox_Basic_Word_Directory.Text) = "" Then
            DialogResult = MessageBox.Show("WARNING :: Working directory has not been defined!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
        End If

        If Trim(TextBox_Basic_Filename.Text) = "" Then
            DialogResult = MessageBox.Show("WARNING :: Filename has not been defined!", "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
        End If

        ' These are stored even when earlier warnings fired. With the defaults, "D:\PhiPsi
        ' example" and "example" give Data_Full_File_name "D:\PhiPsi example\example".
        Work_Directory = Trim(TextBox_Basic_Word_Directory.Text)
        Filename = Trim(TextBox_Basic_Filename.Text)
        Data_Full_File_name = Trim(Work_Directory) + "\" + Trim(Filename)

        ' Matching uses the exact combo text. Text that matches no entry leaves Key_Analysis_Type
        ' at its previous value, and the same holds for the solver, SIF and criterion combos
        ' below.
        If ComboBox_Analysys_type.Text = "1. Static analysis" Then
            Key_Analysis_Type = 1
        ElseIf ComboBox_Analysys_type.Text = "2. Implicit dynamic analysis" Then
            Key_Analysis_Type = 2
        ElseIf ComboBox_Analysys_type.Text = "3. Hydraulic fracturing simulation" Then
            Key_Analysis_Type = 3
        ElseIf ComboBox_Analysys_type.Text = "4. blank" Then
            Key_Analysis_Type = 4
        ElseIf ComboBox_Analysys_type.Text = "5. blank" Then
            Key_Analysis_Type = 5
        ElseIf ComboBox_Analysys_type.Text = "6. Explicit dynamic analysis" Then
            Key_Analysis_Type = 6
        End If

        ' Both 2D buttons set Key_Dimension 2 and differ only in Key_Type_2D. Choosing 3D leaves
        ' Key_Type_2D at whatever an earlier 2D save put there.
        If RadioButton_Dimension1.Checked = True Then
            Key_Dimension = 2
            Key_Type_2D = 1
        ElseIf RadioButton_Dimension2.Checked = True Then
            Key_Dimension = 2
            Key_Type_2D = 2
        End If

        If RadioButton_Dimension3.Checked = True Then
            Key_Dimension = 3
        End If

        If ComboBox_Basic_LSS.Text = "1. Direct solver (slow)" Then
            Key_SLOE = 1
        ElseIf ComboBox_Basic_LSS.Text = "2. Gauss elimination (slow)" Then
            Key_SLOE = 2
        ElseIf ComboBox_Basic_LSS.Text = "3. Pardiso (Not avaliable yet)" OrElse ComboBox_Basic_LSS.Text = "3. Pardiso (not avaliable yet)" Then
            Key_SLOE = 3
        ElseIf ComboBox_Basic_LSS.Text = "4. ITPACK (Iterative solver, moderate speed)" Then
            Key_SLOE = 4
        ElseIf ComboBox_Basic_LSS.Text = "5. LAPACK (default, moderate speed, stable)" Then
            Key_SLOE = 5
        ElseIf ComboBox_Basic_LSS.Text = "6. MUMPS (speedy, high-performance)" Then
            Key_SLOE = 6
        ElseIf ComboBox_Basic_LSS.Text = "7. UMFPACK (speedy, high-performance)" Then
            Key_SLOE = 7
        End If

        ' The raw text is assigned untrimmed, so its conversion depends on Num_Substeps' declared
        ' type. Load writes it with Str, which adds a leading space.
        Num_Substeps = TextBox_Basic_Num_of_Steps.Text

        If ComboBox_SIFs.Text = "1. Displacement interpolation method" Then
            Key_SIFs_Method = 1
        ElseIf ComboBox_SIFs.Text = "2. The interaction integral method" Then
            Key_SIFs_Method = 2
        End If

        ' The second spelling, with a double space, is accepted so that either combo text maps to
        ' criterion 1.
        If ComboBox_CFCP.Text = "1. Maximum tensile circumferential stress criterion" OrElse ComboBox_CFCP.Text = "1. The  maximum tensile circumferential stress criterion" Then
            CFCP = 1
        ElseIf ComboBox_CFCP.Text = "2. Weighted average maximum principal tensile stress criterion" Then
            CFCP = 2
        End If

        Factor_Propagation = Trim(TextBox_Propagation_factor.Text)

        If CheckBox_Contact.Checked = True Then
            Key_Contact = 1
        Else
            Key_Contact = 0
        End If


        ' The model button on the main form is enabled before the directory check and regardless
        ' of any warning above.
        MainForm.ToolStripDropDownButton_Model.Enabled = True

        If My.Computer.FileSystem.DirectoryExists(Work_Directory) = False Then
            Dim TPC1 As String
            Dim TPC2 As String
            ' TPC1 is the first three characters, taken as the drive root, and TPC2 is the drive
            ' letter. "D:\PhiPsi example" gives "D:\" and "D". An empty directory gives empty
            ' strings and falls into the warning branch.
            TPC1 = Mid(Work_Directory, 1, 3)
            TPC2 = Mid(Work_Directory, 1, 1)
            If My.Computer.FileSystem.DirectoryExists(TPC1) = True Then
                ' Runs only when the root exists. CreateDirectory also creates any missing
                ' intermediate folders in the path.
                My.Computer.FileSystem.CreateDirectory(Work_Directory)
                MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Work directory " + Work_Directory + " created."
            Else
                Dim Warning_str As String
                Warning_str = "Disk " + TPC2 + " does not exist on your computer!"
                ' Storing this result blocks the file write and close below, just like the
                ' empty-field warnings.
                DialogResult = MessageBox.Show(Warning_str, "PhiPsi WARNING", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)
                MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Work directory " + Work_Directory + " creation failed!"
            End If
        Else
            MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Work directory " + Work_Directory + " is in existence."
        End If

        If DialogResult = Windows.Forms.DialogResult.None Then
            ' Runs only after every shared variable above has been assigned from the controls.
            Write_Keywords_File()
            MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + Name_Control_File + " generated."
        End If

        If DialogResult = Windows.Forms.DialogResult.None Then
            Me.Close()
            MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Save analysis settings."
        End If
        ' These flags are set only on a save that raised no stored warning.
        ' Key_GUI_Keywords_file_Yes = 1 makes the next Load read the keywords file back in.
        If DialogResult = Windows.Forms.DialogResult.None Then
            Key_New_Project = 1
            Key_GUI_Keywords_file_Yes = 1
        End If
        If DialogResult = Windows.Forms.DialogResult.None Then
            MainForm.ToolStripButton_List.Enabled = True
        End If
    End Sub

    Private Sub Analysis_Settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Reading happens first so the control filling below shows the file's values rather than
        ' stale ones.
        If Key_GUI_Keywords_file_Yes = 1 Then
            Read_Keywords_File()
        End If

        If Name_Control_File_no_Folder = "" Then
            TextBox_keywords_file.Enabled = True
            TextBox_keywords_file.Text = "example.kpp"
        End If
        ' Once a name exists, the box is locked, so later saves keep writing the same keywords
        ' file.
        If Name_Control_File_no_Folder <> "" Then
            TextBox_keywords_file.Text = Name_Control_File_no_Folder
            TextBox_keywords_file.Enabled = False
        End If

        If Work_Directory <> "" Then
            TextBox_Basic_Word_Directory.Text = Work_Directory
        Else
            ' Defaults are used only when the shared value is empty. They are written into the
            ' text boxes and reach the shared variables only when the user saves.
            TextBox_Basic_Word_Directory.Text = "D:\PhiPsi example"
        End If

        If Filename <> "" Then
            TextBox_Basic_Filename.Text = Filename
        Else
            TextBox_Basic_Filename.Text = "example"
        End If

        ' A value outside 1 to 6 leaves the combo box showing its designer text, and Save then
        ' maps that text back as shown above.
        If Key_Analysis_Type = 1 Then
            ComboBox_Analysys_type.Text = "1. Static analysis"
        ElseIf Key_Analysis_Type = 2 Then
            ComboBox_Analysys_type.Text = "2. Implicit dynamic analysis"
        ElseIf Key_Analysis_Type = 3 Then
            ComboBox_Analysys_type.Text = "3. Hydraulic fracturing simulation"
        ElseIf Key_Analysis_Type = 4 Then
            ComboBox_Analysys_type.Text = "4. blank"
        ElseIf Key_Analysis_Type = 5 Then
            ComboBox_Analysys_type.Text = "5. blank"
        ElseIf Key_Analysis_Type = 6 Then
            ComboBox_Analysys_type.Text = "6. Explicit dynamic analysis"
        End If

        If Key_Type_2D = 1 Then
            RadioButton_Dimension1.Checked = True
            RadioButton_Dimension2.Checked = False
            RadioButton_Dimension3.Checked = False
        ElseIf Key_Type_2D = 2 Then
            RadioButton_Dimension1.Checked = False
            RadioButton_Dimension2.Checked = True
            RadioButton_Dimension3.Checked = False
        End If

        ' Checked after the 2D block so that 3D wins. Example: a 2D save sets Key_Type_2D = 1, and
        ' a later 3D save keeps it at 1 while setting Key_Dimension = 3. The first block ticks
        ' button 1, then this block corrects it to button 3.
        If Key_Dimension = 3 Then
            RadioButton_Dimension1.Checked = False
            RadioButton_Dimension2.Checked = False
            RadioButton_Dimension3.Checked = True
        End If
        '*****************************************************************************************
        If Key_SLOE = 1 Then
            ComboBox_Basic_LSS.Text = "1. Direct solver (slow)"
        ElseIf Key_SLOE = 2 Then
            ComboBox_Basic_LSS.Text = "2. Gauss elimination (slow)"
        ElseIf Key_SLOE = 3 Then
            ComboBox_Basic_LSS.Text = "3. Pardiso (Not avaliable yet)"
        ElseIf Key_SLOE = 4 Then
            ComboBox_Basic_LSS.Text = "4. ITPACK (Iterative solver, moderate speed)"
        ElseIf Key_SLOE = 5 Then
            ComboBox_Basic_LSS.Text = "5. LAPACK (default, moderate speed, stable)"
        ElseIf Key_SLOE = 6 Then
            ComboBox_Basic_LSS.Text = "6. MUMPS (speedy, high-performance)"
        ElseIf Key_SLOE = 7 Then
            ComboBox_Basic_LSS.Text = "7. UMFPACK (speedy, high-performance)"
        End If
        '*****************************************************************************************
        TextBox_Basic_Num_of_Steps.Text = Str(Num_Substeps)

        If Key_SIFs_Method = 1 Then
            ComboBox_SIFs.Text = "1. Displacement interpolation method"
        ElseIf Key_SIFs_Method = 2 Then
            ComboBox_SIFs.Text = "2. The interaction integral method"
        End If

        If CFCP = 1 Then
            ComboBox_CFCP.Text = "1. Maximum tensile circumferential stress criterion"
        ElseIf CFCP = 2 Then
            ComboBox_CFCP.Text = "2. Weighted average maximum principal tensile stress criterion"
        End If

        ' Str applies here too. Save trims this box before storing it, unlike the steps box.
        TextBox_Propagation_factor.Text = Str(Factor_Propagation)

        ' Any value other than 1, including 0, leaves the box unchecked. Save writes only 1 or 0
        ' back.
        If Key_Contact = 1 Then
            CheckBox_Contact.Checked = True
        Else
            CheckBox_Contact.Checked = False
        End If


    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As System.Object, e As System.EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim Temp_FBD As New System.Windows.Forms.FolderBrowserDialog
        Temp_FBD.Description = "Select folder"
        ' A cancelled dialog or an empty selection leaves the current directory text unchanged.
        If (Temp_FBD.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            If Temp_FBD.SelectedPath <> "" Then
                TextBox_Basic_Word_Directory.Text = Temp_FBD.SelectedPath
            End If
        End If
        ' The dialog is created for each click, so it is disposed here rather than reused.
        Temp_FBD.Dispose()
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub ComboBox_CFCP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox_CFCP.SelectedIndexChanged

    End Sub
End Class
