' Stand-in for the solver kernel PhiPsi_Win64.exe, the finite-element solver that the GUI starts
' and that no package registry serves. It checks its -i "<keywords file>" argument, reads the
' keywords file and reports the work directory and file name it names. It writes no results.
Module Program
    Function Main(args As String()) As Integer
        Dim i As Integer = Array.IndexOf(args, "-i")
        If i < 0 OrElse i + 1 >= args.Length Then
            Console.Error.WriteLine("ERROR :: no keywords file given; usage: PhiPsi_Win64 -i <keywords file>")
            Return 2
        End If
        Dim File_Name As String = args(i + 1).Trim(""""c)
        If Not IO.File.Exists(File_Name) Then
            Console.Error.WriteLine("ERROR :: keywords file " & File_Name & " does not exist")
            Return 1
        End If
        Dim Entries As New List(Of String)
        For Each Line As String In IO.File.ReadAllLines(File_Name)
            If Line.Trim() <> "" AndAlso Not Line.Trim().StartsWith("%") Then Entries.Add(Line.Trim())
        Next
        Dim k As Integer = Entries.IndexOf("*Work_Directory")
        If k >= 0 AndAlso k + 1 < Entries.Count Then Console.WriteLine("Work directory: " & Entries(k + 1))
        k = Entries.IndexOf("*Filename")
        If k >= 0 AndAlso k + 1 < Entries.Count Then Console.WriteLine("Filename: " & Entries(k + 1))
        Return 0
    End Function
End Module
