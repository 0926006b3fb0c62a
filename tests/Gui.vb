Imports System.Threading

' The tests share the program's module state, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms for the tests, all on one thread, as the program runs them. Each test
''' starts a new main form as My.MyApplication does, and its forms are disposed at its end.
''' </summary>
Friend Module Gui

    Friend ReadOnly Startup As String = Application.StartupPath

    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Gui_Thread As Thread = Start_Gui_Thread()

    Private Class Application_Start
        Inherits PhiPsi_GUI.My.MyApplication
        Function Create_Main_Form() As MainForm
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private Function Start_Gui_Thread() As Thread
        Dim T As New Thread(
            Sub()
                For Each Item As Action In Work.GetConsumingEnumerable()
                    Item()
                Next
            End Sub) With {.IsBackground = True}
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Return T
    End Function

    Sub Run(ByVal Body As Action(Of MainForm))
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEventSlim()
        Work.Add(
            Sub()
                Try
                    ' Each test starts from a program whose keywords and project flags are at
                    ' their defaults.
                    Keywords_initialize()
                    Key_New_Project = 0
                    Key_New_Project_Model = 0
                    Key_New_Project_Mesh = 0
                    Key_New_Project_Boundary = 0
                    Key_New_Project_Force = 0
                    Key_New_Project_Material = 0
                    Dim Main As MainForm = New Application_Start().Create_Main_Form()
                    Main.Show()
                    Body(Main)
                Catch ex As Exception
                    Failure = ex
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    Done.Set()
                End Try
            End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>Lets the form's timers and events run for the given time.</summary>
    Sub Pump(ByVal Milliseconds As Integer)
        Dim Until As Date = Date.Now.AddMilliseconds(Milliseconds)
        Do While Date.Now < Until
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>The open dialog of type T, as the menu item or button showed it.</summary>
    Function Dialog(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Runs Action and answers the modal dialogs it opens: a message box is closed and its text
    ''' returned, an open file dialog gets File_To_Open and is accepted.
    ''' </summary>
    Function Answering(ByVal Action As Action, Optional ByVal File_To_Open As String = Nothing) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Answer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        ' The message box draws its text itself and keeps it in a field of its own.
                        Messages.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(f))))
                        f.Close()
                    ElseIf f.GetType().Name = "DialogForm" Then
                        All_Controls(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text.EndsWith(".kpp")).Text = File_To_Open
                        CType(f.AcceptButton, Button).PerformClick()
                    End If
                Next
            End Sub
        Answer.Start()
        Try
            Action()
        Finally
            Answer.Dispose()
        End Try
        Return Messages
    End Function

    Private Function All_Controls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All_Controls(c)))
    End Function

    ''' <summary>A new empty work directory.</summary>
    Function New_Directory() As String
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "phipsi_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Return Dir
    End Function

    ''' <summary>Creates a new project in Dir through its analysis settings, as a user does.</summary>
    Sub New_Project(ByVal Main As MainForm, ByVal Dir As String)
        Main.Create_New_Project_ToolStripMenuItem.PerformClick()
        Dim Settings_Dialog As Analysis_Settings = Dialog(Of Analysis_Settings)()
        Settings_Dialog.TextBox_Basic_Word_Directory.Text = Dir
        Settings_Dialog.TextBox_keywords_file.Text = "test.kpp"
        Settings_Dialog.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Creates a new project in Dir through the menus, as a user does: analysis settings, the
    ''' default polygon (a 3 by 1 rectangle) and its mesh.
    ''' </summary>
    Sub New_Meshed_Project(ByVal Main As MainForm, ByVal Dir As String)
        New_Project(Main, Dir)
        Main.CreateToolStripMenuItem.PerformClick()
        Dialog(Of Create_Polygon)().Button1.PerformClick()
        Main.PerformMeshingToolStripMenuItem.PerformClick()
    End Sub


    ''' <summary>Creates the polygon of the given vertices ("x,y") through the Create polygon dialog.</summary>
    Sub Create_Polygon_Of(ByVal Main As MainForm, ByVal ParamArray Vertices() As String)
        Main.CreateToolStripMenuItem.PerformClick()
        Dim Polygon As Create_Polygon = Dialog(Of Create_Polygon)()
        ' The count box is emptied before the new count is typed, as a user does.
        Polygon.TextBox1.Clear()
        Polygon.TextBox1.Text = CStr(Vertices.Length)
        For i = 1 To Vertices.Length
            Polygon.Controls.Find("Vertex" & i & "_TextBox", True).Single().Text = Vertices(i - 1)
        Next
        Polygon.Button1.PerformClick()
    End Sub

    ''' <summary>The values on the line after Keyword in a keywords file, or Nothing.</summary>
    Function Keyword_Values(ByVal File_Name As String, ByVal Keyword As String) As Double()
        Dim Lines() As String = IO.File.ReadAllLines(File_Name)
        Dim k As Integer = Array.FindIndex(Lines, Function(l) l.Trim() = Keyword)
        If k < 0 Then Return Nothing
        Return Lines(k + 1).Split(","c).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    ''' <summary>The node numbers (first value of each line) of a boundary or force file.</summary>
    Function Nodes_In(ByVal File_Name As String) As Integer()
        Return IO.File.ReadAllLines(File_Name).Where(Function(l) l.Trim() <> "").Select(Function(l) CInt(l.Trim().Split(" "c)(0))).ToArray()
    End Function


    ''' <summary>
    ''' Writes the result files of a step for the current mesh: ux, uy at each node in .disn_Step
    ''' and, when Stress is given, xx, yy, xy and Mises stress in .strn_Step.
    ''' </summary>
    Sub Write_Results(ByVal Dir As String, ByVal Step_Num As Integer, ByVal Disp As Func(Of Double, Double, Double()),
                      Optional ByVal Stress As Func(Of Double, Double, Double()) = Nothing)
        Dim Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim Disn As New Text.StringBuilder, Strn As New Text.StringBuilder
        For i = 1 To Num_Node
            Dim u As Double() = Disp(G_X_NODES(i), G_Y_NODES(i))
            Disn.AppendLine(String.Format(Inv, "{0},{1},{2}", i, u(0), u(1)))
            If Stress IsNot Nothing Then
                Dim s As Double() = Stress(G_X_NODES(i), G_Y_NODES(i))
                Strn.AppendLine(String.Format(Inv, "{0} {1} {2} {3} {4}", i, s(0), s(1), s(2), s(3)))
            End If
        Next
        IO.File.WriteAllText(IO.Path.Combine(Dir, "example.disn_" & Step_Num), Disn.ToString())
        If Stress IsNot Nothing Then IO.File.WriteAllText(IO.Path.Combine(Dir, "example.strn_" & Step_Num), Strn.ToString())
    End Sub

    ''' <summary>The colours of the plot's pixels in row y.</summary>
    Function Row(ByVal y As Integer) As List(Of Integer)
        Dim Image As Drawing.Bitmap = CType(Bmp, Drawing.Bitmap)
        Return Enumerable.Range(0, Image.Width).Select(Function(x) Image.GetPixel(x, y).ToArgb()).ToList()
    End Function

    ''' <summary>The colours of the plot's pixels within 10 pixels left and right of (x, y).</summary>
    Function Colors_Near(ByVal x As Integer, ByVal y As Integer) As List(Of Integer)
        Return Row(y).GetRange(x - 10, 21)
    End Function

End Module
