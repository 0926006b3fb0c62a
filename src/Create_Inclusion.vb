Public Class Create_Inclusion

    Private Sub Create_Inclusion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 1 To 8
            Entries(i - 1).Text = Str(Model_Initial_Inclusion(i, 1)) + "," + Str(Model_Initial_Inclusion(i, 2)) + "," +
                Str(Model_Initial_Inclusion(i, 3)) + "," + Str(Model_Initial_Inclusion(i, 4))
        Next
        NumericUpDown1.Value = Model_Num_Inclusion
        Enable_Entries(Entries(), Model_Num_Inclusion)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Enable_Entries(Entries(), NumericUpDown1.Value)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Model_Num_Inclusion = NumericUpDown1.Value
        num_Circ_Incl = Model_Num_Inclusion
        ' Each inclusion is x, y, radius and material number.
        For i = 1 To Model_Num_Inclusion
            Dim split_string() As String = Split(Trim(Entries(i - 1).Text), ",")
            For k = 1 To 4
                Model_Initial_Inclusion(i, k) = CDbl(split_string(k - 1))
            Next
        Next
        Apply_Cracks_and_Flaws(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Function Entries() As Control()
        Return {Inclusion1_TextBox, Inclusion2_TextBox, Inclusion3_TextBox, Inclusion4_TextBox,
                Inclusion5_TextBox, Inclusion6_TextBox, Inclusion7_TextBox, Inclusion8_TextBox}
    End Function

End Class
