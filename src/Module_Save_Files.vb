''' <summary>
''' Writes the current mesh to two text files named after file_name: a .node file with one line of x
''' and y coordinates per node, and a .elem file with one line per element holding its four node
''' numbers and a trailing 1. It reads the globals Num_Node, G_X_NODES, G_Y_NODES, Num_Elem and
''' Elem_Node, which must be filled before the call, and reports both paths in the main form's text
''' box.
''' </summary>
Module Module_Save_Files
    '***********************************************************************************************
    '==============================   保存单元与节点数据文件 node/elem  ===============================
    Public Sub Save_Elements_and_Nodes(ByVal file_name)
        Dim File_Nodes, File_Elements As String
        File_Nodes = file_name & ".node"
        File_Elements = file_name & ".elem"
        Dim i, k As Integer
        Dim Temp As String
        Dim FP_Node, FP_Elem As IO.FileStream
        Dim File_Write_Node, File_Write_Elem As System.IO.StreamWriter

        '文件存在先删除
        If My.Computer.FileSystem.FileExists(File_Nodes) Then
            My.Computer.FileSystem.DeleteFile(File_Nodes)
        End If
        If My.Computer.FileSystem.FileExists(File_Elements) Then
            My.Computer.FileSystem.DeleteFile(File_Elements)
        End If

        '保存节点数据文件
        FP_Node = New IO.FileStream(File_Nodes, IO.FileMode.Create)
        File_Write_Node = New System.IO.StreamWriter(FP_Node, System.Text.Encoding.Default)
        For i = 1 To Num_Node
            ' Node i goes to line i, so line order carries the 1-based node number; "{0:e}" writes
            ' scientific notation with six decimals, so 1.5 becomes 1.500000e+000.
            Temp = String.Format("{0:e}", G_X_NODES(i)) + " " + String.Format("{0:e}", G_Y_NODES(i))
            File_Write_Node.WriteLine(Temp)
        Next
        File_Write_Node.Flush()
        File_Write_Node.Close()
        FP_Node.Close()

        '保存单元文件
        FP_Elem = New IO.FileStream(File_Elements, IO.FileMode.Create)
        File_Write_Elem = New System.IO.StreamWriter(FP_Elem, System.Text.Encoding.Default)
        For k = 1 To Num_Elem
            Temp = String.Format("{0:g}", Elem_Node(k, 1)) + " " +
                    String.Format("{0:g}", Elem_Node(k, 2)) + " " +
                    String.Format("{0:g}", Elem_Node(k, 3)) + " " +
                    String.Format("{0:g}", Elem_Node(k, 4)) + " " +
                    String.Format("{0:g}", 1)
            File_Write_Elem.WriteLine(Temp)
        Next
        File_Write_Elem.Flush()
        File_Write_Elem.Close()
        FP_Elem.Close()

        '数据提示
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Node coodinates file saved: " + File_Nodes + "."
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text + vbCrLf + "Node number of elements file saved: " + File_Elements + "."

    End Sub


End Module
