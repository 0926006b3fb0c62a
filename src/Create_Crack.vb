''' <summary>
''' Edits up to five initial cracks, each typed as a comma-separated coordinate list in its own text
''' box. Loading fills the boxes from Model_Initial_Cracks and Model_num_Points_of_initial_Crack,
''' and sets the spin box from Model_Num_Crack. The spin box value decides, through Enable_Entries,
''' how many boxes are enabled. Button1 parses the first Model_Num_Crack boxes back into the arrays,
''' copies the count to num_Crack and then calls Apply_Cracks_and_Flaws.
''' </summary>
Public Class Create_Crack

    Private Sub Create_Crack_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each crack shows its points flattened as x1,y1,x2,y2,..., the layout of its *CRACK_n
        ' keyword.
        For c = 1 To 5
            Dim Points As String = ""
            For p = 1 To Model_num_Points_of_initial_Crack(c)
                If p > 1 Then Points = Points + ","
                ' Str puts a leading space before non-negative numbers, so a point at 1,2 shows as
                ' " 1, 2".
                Points = Points + Str(Model_Initial_Cracks(c, p, 1)) + "," + Str(Model_Initial_Cracks(c, p, 2))
            Next
            Entries(c - 1).Text = Points
        Next
        NumericUpDown1.Value = Model_Num_Crack
        Enable_Entries(Entries(), Model_Num_Crack)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Enable_Entries(Entries(), NumericUpDown1.Value)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Cracks above the new count are not reparsed, and their stored points stay as they were.
        Model_Num_Crack = NumericUpDown1.Value
        num_Crack = Model_Num_Crack
        ' A crack takes one point per pair of values, at most 6; its earlier points are cleared.
        For c = 1 To Model_Num_Crack
            Dim split_string() As String = Split(Trim(Entries(c - 1).Text), ",")
            ' Five values give 5 \ 2 = 2 points, and the odd last value is dropped. Fourteen
            ' values would give 7, which is capped to 6.
            Model_num_Points_of_initial_Crack(c) = Math.Min(6, split_string.Length \ 2)
            For p = 1 To 6
                Model_Initial_Cracks(c, p, 1) = 0
                Model_Initial_Cracks(c, p, 2) = 0
            Next
            For p = 1 To Model_num_Points_of_initial_Crack(c)
                Model_Initial_Cracks(c, p, 1) = CDbl(split_string(2 * p - 2))
                Model_Initial_Cracks(c, p, 2) = CDbl(split_string(2 * p - 1))
            Next
        Next
        Apply_Cracks_and_Flaws(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Function Entries() As Control()
        Return {Crack1_TextBox, Crack2_TextBox, Crack3_TextBox, Crack4_TextBox, Crack5_TextBox}
    End Function

End Class
