''' <summary>
''' Columns 1 to 7 of Material_Para for materials 1 and 2: E, Poisson's ratio, density, thickness,
''' tensile strength St, KIc and Sc, as the remark in Write_Keywords_File lists them.
''' </summary>
Public Class Material_parameters_setting

    Private Sub Material_parameters_setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For m = 1 To 2
            For j = 1 To 7
                Entries(m)(j - 1).Text = Str(Material_Para(m, j))
            Next
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For m = 1 To 2
            For j = 1 To 7
                Material_Para(m, j) = CDbl(Trim(Entries(m)(j - 1).Text))
            Next
        Next
        ' Timer1 enables Solve for a new project only once this flag is 1.
        Key_New_Project_Material = 1
        If Name_Control_File <> "" Then
            Write_Keywords_File()
        End If
        MainForm.TextBox_Main.Text = MainForm.TextBox_Main.Text & vbCrLf & "Material parameters saved."
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Function Entries(ByVal m As Integer) As TextBox()
        If m = 1 Then
            Return {Mat1_TextBox1, Mat1_TextBox2, Mat1_TextBox3, Mat1_TextBox4, Mat1_TextBox5, Mat1_TextBox6, Mat1_TextBox7}
        End If
        Return {Mat2_TextBox1, Mat2_TextBox2, Mat2_TextBox3, Mat2_TextBox4, Mat2_TextBox5, Mat2_TextBox6, Mat2_TextBox7}
    End Function

End Class
