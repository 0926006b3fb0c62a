''' <summary>
''' Circular voids: each is x, y and radius.
''' </summary>
Public Class Create_Void

    Private Sub Create_Void_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Show_Rows fills all eight boxes from Model_Initial_Void before the count disables the
        ' extra ones.
        Show_Rows(Entries(), Model_Initial_Void)
        NumericUpDown1.Value = Model_Num_Void
        Enable_Entries(Entries(), Model_Num_Void)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' The spin box only changes which boxes are enabled. Nothing is stored until Button1.
        Enable_Entries(Entries(), NumericUpDown1.Value)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Model_Num_Void = NumericUpDown1.Value
        ' num_Hole is updated in the same click, before the rows are stored, so it matches
        ' Model_Num_Void.
        num_Hole = Model_Num_Void
        Store_Rows(Entries(), Model_Initial_Void, Model_Num_Void)
        Apply_Cracks_and_Flaws(Me)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Function Entries() As Control()
        ' This list order is the row order that Show_Rows and Store_Rows both receive.
        Return {Void1_TextBox, Void2_TextBox, Void3_TextBox, Void4_TextBox,
                Void5_TextBox, Void6_TextBox, Void7_TextBox, Void8_TextBox}
    End Function

End Class
