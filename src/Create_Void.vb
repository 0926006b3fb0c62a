Public Class Create_Void

    Private Sub Create_Void_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 1 To 8
            Entries(i - 1).Text = Str(Model_Initial_Void(i, 1)) + "," + Str(Model_Initial_Void(i, 2)) + "," + Str(Model_Initial_Void(i, 3))
        Next
        NumericUpDown1.Value = Model_Num_Void
        Enable_Entries(Entries(), Model_Num_Void)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Enable_Entries(Entries(), NumericUpDown1.Value)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Model_Num_Void = NumericUpDown1.Value
        num_Hole = Model_Num_Void
        ' Each void is x, y and radius.
        For i = 1 To Model_Num_Void
            Dim split_string() As String = Split(Trim(Entries(i - 1).Text), ",")
            For k = 1 To 3
                Model_Initial_Void(i, k) = CDbl(split_string(k - 1))
            Next
        Next
        Apply_Cracks_and_Flaws(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Function Entries() As Control()
        Return {Void1_TextBox, Void2_TextBox, Void3_TextBox, Void4_TextBox,
                Void5_TextBox, Void6_TextBox, Void7_TextBox, Void8_TextBox}
    End Function

End Class
