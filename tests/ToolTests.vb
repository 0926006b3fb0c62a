''' <summary>
''' Help, about, work directory and python tool. The system's opener, xdg-open, is replaced by a
''' script that records what it is asked to open.
''' </summary>
Public Class ToolTests

    ''' <summary>
    ''' Runs Action in the main window with xdg-open shadowed by a script that writes its first
    ''' argument to a log file, then returns what was logged.
    ''' </summary>
    Private Shared Function Opened(ByVal Action As Action(Of MainForm)) As String
        Dim Bin As String = Gui.New_Directory()
        Dim Log As String = IO.Path.Combine(Bin, "opened")
        ' printf writes no trailing newline, so the logged path compares exactly; chmod makes the
        ' script executable so that the PATH lookup accepts it.
        IO.File.WriteAllText(IO.Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & Log & """" & vbLf)
        Process.Start("chmod", "+x """ & IO.Path.Combine(Bin, "xdg-open") & """").WaitForExit()
        Dim Path As String = Environment.GetEnvironmentVariable("PATH")
        ' Prepending Bin puts the script ahead of the system opener; the Finally block restores
        ' PATH even when the action throws.
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Path)
        Try
            Gui.Run(Action)
        Finally
            Environment.SetEnvironmentVariable("PATH", Path)
        End Try
        ' The opener can finish after Gui.Run returns, so the log is polled every 50 ms for up to
        ' 10 seconds; if it never appears, ReadAllText throws and the test fails.
        Dim Until As Date = Date.Now.AddSeconds(10)
        Do Until IO.File.Exists(Log) OrElse Date.Now > Until
            Threading.Thread.Sleep(50)
        Loop
        Return IO.File.ReadAllText(Log)
    End Function

    <Fact>
    Sub Help_manual_opens_the_shipped_pdf()
        Dim File_Name As String = Opened(Sub(Main) Main.HelpToolStripMenuItem.PerformClick())
        Assert.Equal(IO.Path.Combine(Gui.Startup, "documents", "PhiPsi_GUI_Help_Manual.pdf"), File_Name)
        ' A PDF file begins with %PDF-, so this checks that a real document is shipped at that
        ' path.
        Assert.StartsWith("%PDF-", IO.File.ReadAllText(File_Name))
    End Sub

    <Fact>
    Sub Keywords_manual_opens_the_shipped_pdf()
        Dim File_Name As String = Opened(Sub(Main) Main.PhiPsiKeywordsManualToolStripMenuItem.PerformClick())
        Assert.Equal(IO.Path.Combine(Gui.Startup, "documents", "PhiPsi_Keywords_Manual.pdf"), File_Name)
        Assert.Contains("*Material_Para_1", IO.File.ReadAllText(File_Name))
    End Sub

    <Fact>
    Sub Open_work_directory_opens_the_folder_of_the_project()
        Dim Dir As String = Gui.New_Directory()
        Assert.Equal(Dir, Opened(
            Sub(Main)
                Gui.New_Meshed_Project(Main, Dir)
                Main.OpenResultToolStripMenuItem.PerformClick()
                ' The main text box ends with a line reporting the opened folder.
                Assert.EndsWith("Work directory opened: " & Dir, Main.TextBox_Main.Text)
            End Sub))
    End Sub

    <Fact>
    Sub About_shows_the_versions()
        Gui.Run(
            Sub(Main)
                Main.AboutToolStripMenuItem.PerformClick()
                Dim Dialog As About = Gui.Dialog(Of About)()
                Assert.Equal("PhiPsi GUI Version 1.1.0 beta", Dialog.Label1.Text)
                Dialog.Button1.PerformClick()
                Assert.True(Dialog.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Sub Python_tool_warns_where_python_27_is_missing()
        Gui.Run(
            Sub(Main)
                ' Without the python install, the tool shows a warning and ends the main text box
                ' with a closing note.
                Dim Messages As List(Of String) = Gui.Answering(Sub() Main.PythonTool1ToolStripMenuItem.PerformClick())
                Assert.Contains(Messages, Function(m) m.Contains("can not find python.exe"))
                Assert.EndsWith("maybe it has not been installed!", Main.TextBox_Main.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Python_tool_script_deletes_only_the_result_files()
        Dim Dir As String = Gui.New_Directory()
        ' Result files carry a step number after the extension; the survivors have a non-numeric
        ' suffix, another extension, or are the keywords file.
        Dim Names As String() = {"a.disn_1", "a.strn_12", "a.ennd_3", "a.ennh_3", "a.ennj_3", "a.crax_2", "a.cray_2", "a.node", "a.focx", "a.disn_x", "test.kpp"}
        For Each Name As String In Names
            IO.File.WriteAllText(IO.Path.Combine(Dir, Name), "")
        Next
        ' The script runs with Dir as its working directory, the folder it cleans; UseShellExecute
        ' False starts python3 directly, found on PATH.
        Dim Script As New ProcessStartInfo("python3", """" & IO.Path.Combine(Gui.Startup, "python", "PhiPsi_Results_File_Deleter_Directly.py") & """") With {
            .WorkingDirectory = Dir, .UseShellExecute = False}
        Using Run As Process = Process.Start(Script)
            Run.WaitForExit()
            Assert.Equal(0, Run.ExitCode)
        End Using
        ' Ordinal sorting gives a fixed order to compare against, and only the four survivors
        ' remain.
        Assert.Equal({"a.disn_x", "a.focx", "a.node", "test.kpp"}, IO.Directory.GetFiles(Dir).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
    End Sub

End Class
