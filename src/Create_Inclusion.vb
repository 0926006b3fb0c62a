''' <summary>
''' Circular inclusions: each is x, y, radius and material number.
''' </summary>
Public Class Create_Inclusion

    ''' <summary>
    ''' The rows are shown before the count is set, so every box is filled even when it is then
    ''' disabled.
    ''' </summary>
    Private Sub Create_Inclusion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show_Rows(Entries(), Model_Initial_Inclusion)
        NumericUpDown1.Value = Model_Num_Inclusion
        Enable_Entries(Entries(), Model_Num_Inclusion)
    End Sub

    ''' <summary>
    ''' Changing the count only enables or disables boxes. The model arrays stay untouched until
    ''' Button1.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Enable_Entries(Entries(), NumericUpDown1.Value)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The count is stored before Store_Rows, which receives it together with the boxes and the
        ' array.
        Model_Num_Inclusion = NumericUpDown1.Value
        num_Circ_Incl = Model_Num_Inclusion
        Store_Rows(Entries(), Model_Initial_Inclusion, Model_Num_Inclusion)
        Apply_Cracks_and_Flaws(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Show_Rows, Store_Rows and Enable_Entries receive the array position, not the control name.
    ''' </summary>
    Private Function Entries() As Control()
        Return {Inclusion1_TextBox, Inclusion2_TextBox, Inclusion3_TextBox, Inclusion4_TextBox,
                Inclusion5_TextBox, Inclusion6_TextBox, Inclusion7_TextBox, Inclusion8_TextBox}
    End Function

End Class
