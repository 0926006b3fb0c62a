' Writes the program's current analysis settings and initial model geometry to a keyword text file
' at the path held in Name_Control_File, replacing any file already there. The single sub reads
' values that are declared outside it and writes blocks in a fixed order. Each block is a '%'
' comment line, a '*' keyword line, the value line or lines, and a separator line holding one
' space. A setting that still has its "not set" marker produces no block at all, so the reader of
' this file sees only the keywords that were given values. Geometry follows as numbered keywords
' for at most five cracks, eight holes and eight inclusions, and the writer is flushed and closed
' at the end.
Imports System.IO

Module Module_Write_Keywords_File

    Sub Write_Keywords_File()
        '==============================================================
        '|   This subroutine is used to write GUI's control file.     |

        Dim control_file As New FileStream(Name_Control_File, FileMode.Create)
        ' FileMode.Create on the line above truncates an existing file, so a shorter run never
        ' leaves stale keywords at the end. The writer wraps that FileStream, and closing the
        ' writer at the end also closes the stream.
        Dim sw_control_file As New StreamWriter(control_file, System.Text.Encoding.Default)
        ' A single buffer is reused for every line. Each block overwrites it before writing,
        ' except the crack blocks, which build it up over several appends.
        Dim str_out As String
        ' The separator written after each block is a one-space line rather than an empty one, so
        ' every block ends with a line containing " ".
        Dim str_enter As String = " "


        ' The header and its separator are always written, even when no setting below passes its
        ' test. In that case the file holds only these two lines.
        str_out = "% Keywords file of PhiPsi."
        sw_control_file.WriteLine(str_out)
        sw_control_file.WriteLine(str_enter)

        ' Text settings count as set only when they are non-blank. The stored string is written
        ' unchanged on its own line, so a path that contains spaces or commas is not quoted.
        If Work_Directory <> "" Then
            str_out = "% Working directory."
            sw_control_file.WriteLine(str_out)
            str_out = "*Work_Directory"
            sw_control_file.WriteLine(str_out)
            str_out = Work_Directory
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' As with the working directory, this block is skipped when Filename is blank, and the
        ' keyword is then missing from the file.
        If Filename <> "" Then
            str_out = "% Filename of input files."
            sw_control_file.WriteLine(str_out)
            str_out = "*Filename"
            sw_control_file.WriteLine(str_out)
            str_out = Filename
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' -99 is the "not set" marker for the integer keys from here down to Key_SIFs_Method. Any
        ' other value, including 0 or a negative number, is written.
        If Key_Analysis_Type <> -99 Then
            str_out = "% Analysis type."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_Analysis_Type"
            sw_control_file.WriteLine(str_out)
            ' Str puts a leading space before non-negative numbers and a "-" before negative ones,
            ' and it always uses "." as the decimal point. For example, Key_Analysis_Type = 3
            ' gives the line " 3", and -2 gives "-2".
            str_out = Str(Key_Analysis_Type)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Uses the same -99 test as the analysis type. The number is written as it is stored, with
        ' no check on its range.
        If Key_Type_2D <> -99 Then
            str_out = "% Plane strain or plane stress."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_Type_2D"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Key_Type_2D)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Follows the same pattern: the block appears only when the value differs from -99.
        If Key_SLOE <> -99 Then
            str_out = "% Linear system solver."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_SLOE"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Key_SLOE)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        If Key_Contact <> -99 Then
            str_out = "% Contact checking."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_Contact"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Key_Contact)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Num_Substeps shares the -99 marker, so a value of 0 is still written as " 0".
        If Num_Substeps <> -99 Then
            str_out = "% Number of propagatin steps."
            sw_control_file.WriteLine(str_out)
            str_out = "*Num_Substeps"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Num_Substeps)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Follows the same -99 pattern. The keyword text is taken directly from the variable's own
        ' name.
        If CFCP <> -99 Then
            str_out = "% Crack propagation criterion."
            sw_control_file.WriteLine(str_out)
            str_out = "*CFCP"
            sw_control_file.WriteLine(str_out)
            str_out = Str(CFCP)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' This is the last of the -99-guarded integer settings. Blocks after this point use other
        ' tests.
        If Key_SIFs_Method <> -99 Then
            str_out = "% Method to calculate SIFs."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_SIFs_Method"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Key_SIFs_Method)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' The propagation factor uses a different test: it is written only when it is strictly
        ' positive, so 0 and negative values are left out. For example, 1.5 produces the line "
        ' 1.5".
        If Factor_Propagation > 0 Then
            str_out = "% Factor of propagation length (propagation length = factor * the average element size)."
            sw_control_file.WriteLine(str_out)
            str_out = "*Factor_Propagation"
            sw_control_file.WriteLine(str_out)
            ' Because Str is culture-independent, fractional values always use "." as the decimal
            ' point, whatever the regional settings are.
            str_out = Str(Factor_Propagation)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' A material row is written only when its first column is at least 0.00001. A row with a
        ' zero or tiny first value is omitted even if its other columns are filled in.
        If Material_Para(1, 1) >= 0.00001 Then
            str_out = "% Material type 1 (1-E,2-v,3-density,4-thick,5-St,6-KIc,7-Sc,8-15(blank))."
            sw_control_file.WriteLine(str_out)
            str_out = "*Material_Para_1"
            sw_control_file.WriteLine(str_out)
            ' All 20 columns of row 1 are joined with commas, although the comment line above
            ' names only 15. Each non-negative value keeps Str's leading space, so 210, 0.3 and 20
            ' more columns give " 210, .3, ..." with 20 comma-separated fields.
            str_out = Str(Material_Para(1, 1)) & "," & Str(Material_Para(1, 2)) & "," & Str(Material_Para(1, 3)) & "," & _
                            Str(Material_Para(1, 4)) & "," & Str(Material_Para(1, 5)) & "," & Str(Material_Para(1, 6)) & "," & _
                            Str(Material_Para(1, 7)) & "," & Str(Material_Para(1, 8)) & "," & Str(Material_Para(1, 9)) & "," & _
                            Str(Material_Para(1, 10)) & "," & Str(Material_Para(1, 11)) & "," & _
                            Str(Material_Para(1, 12)) & "," & Str(Material_Para(1, 13)) & "," & _
                            Str(Material_Para(1, 14)) & "," & Str(Material_Para(1, 15)) & "," & _
                            Str(Material_Para(1, 16)) & "," & Str(Material_Para(1, 17)) & "," & _
                            Str(Material_Para(1, 18)) & "," & Str(Material_Para(1, 19)) & "," & _
                            Str(Material_Para(1, 20))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If


        ' Row 2 is tested independently of row 1. The second material can therefore appear in the
        ' file even when the first is omitted.
        If Material_Para(2, 1) >= 0.00001 Then
            str_out = "% Material type 2 (1-E,2-v,3-density,4-thick,5-St,6-KIc,7-Sc,8-15(blank))."
            sw_control_file.WriteLine(str_out)
            str_out = "*Material_Para_2"
            sw_control_file.WriteLine(str_out)
            ' This builds the same 20-field, comma-separated line as material 1, but reads row 2
            ' of Material_Para.
            str_out = Str(Material_Para(2, 1)) & "," & Str(Material_Para(2, 2)) & "," & Str(Material_Para(2, 3)) & "," & _
                            Str(Material_Para(2, 4)) & "," & Str(Material_Para(2, 5)) & "," & Str(Material_Para(2, 6)) & "," & _
                            Str(Material_Para(2, 7)) & "," & Str(Material_Para(2, 8)) & "," & Str(Material_Para(2, 9)) & "," & _
                            Str(Material_Para(2, 10)) & "," & Str(Material_Para(2, 11)) & "," & _
                            Str(Material_Para(2, 12)) & "," & Str(Material_Para(2, 13)) & "," & _
                            Str(Material_Para(2, 14)) & "," & Str(Material_Para(2, 15)) & "," & _
                            Str(Material_Para(2, 16)) & "," & Str(Material_Para(2, 17)) & "," & _
                            Str(Material_Para(2, 18)) & "," & Str(Material_Para(2, 19)) & "," & _
                            Str(Material_Para(2, 20))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' The count blocks for cracks, holes and inclusions are written only for counts of 1 or
        ' more. They use num_Crack, num_Hole and num_Circ_Incl, which are separate from the
        ' Model_Num_* values that control the coordinate blocks further down.
        If num_Crack >= 1 Then
            str_out = "% Number of initial cracks."
            sw_control_file.WriteLine(str_out)
            str_out = "*num_Crack"
            sw_control_file.WriteLine(str_out)
            str_out = Str(num_Crack)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' The hole count comes from num_Hole. The number of *Hole_Coor_ blocks written later
        ' depends instead on Model_Num_Void.
        If num_Hole >= 1 Then
            str_out = "% Number of initial voids."
            sw_control_file.WriteLine(str_out)
            str_out = "*num_Hole"
            sw_control_file.WriteLine(str_out)
            str_out = Str(num_Hole)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' The inclusion count comes from num_Circ_Incl. The *Circ_Inclu_ blocks later depend
        ' instead on Model_Num_Inclusion.
        If num_Circ_Incl >= 1 Then
            str_out = "% Number of initial circle inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*num_Circ_Incl"
            sw_control_file.WriteLine(str_out)
            str_out = Str(num_Circ_Incl)
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' This loop index is shared by all five crack blocks. Each For statement resets it, so no
        ' value carries over from one crack to the next.
        Dim i As Integer

        ' The crack blocks are a cascade of separate Ifs. A count of 3 writes CRACK_1, CRACK_2 and
        ' CRACK_3. A count above 5 still writes only CRACK_1 through CRACK_5, because no further
        ' blocks exist.
        If Model_Num_Crack >= 1 Then
            str_out = "% Coordinates of initial crack."
            sw_control_file.WriteLine(str_out)
            str_out = "*CRACK_1"
            sw_control_file.WriteLine(str_out)
            ' The first point's x and y are always written. The third index selects the
            ' coordinate: 1 is x and 2 is y.
            str_out = Str(Model_Initial_Cracks(1, 1, 1)) & "," & _
                  Str(Model_Initial_Cracks(1, 1, 2))
            ' Points 2 through N are appended as further x,y pairs on the same line. With 3 points
            ' the line becomes x1,y1,x2,y2,x3,y3. If the point count is 1 or less, the loop body
            ' never runs and only the first point is written.
            For i = 2 To Model_num_Points_of_initial_Crack(1)
                str_out = str_out & "," & Str(Model_Initial_Cracks(1, i, 1)) & "," & _
                              Str(Model_Initial_Cracks(1, i, 2))
            Next i
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Crack 2 follows the same layout as crack 1, but reads its point count from
        ' Model_num_Points_of_initial_Crack(2).
        If Model_Num_Crack >= 2 Then
            str_out = "% Coordinates of initial crack."
            sw_control_file.WriteLine(str_out)
            str_out = "*CRACK_2"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Cracks(2, 1, 1)) & "," & _
                  Str(Model_Initial_Cracks(2, 1, 2))
            For i = 2 To Model_num_Points_of_initial_Crack(2)
                str_out = str_out & "," & Str(Model_Initial_Cracks(2, i, 1)) & "," & _
                              Str(Model_Initial_Cracks(2, i, 2))
            Next i
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Crack 3 is written only when Model_Num_Crack is at least 3.
        If Model_Num_Crack >= 3 Then
            str_out = "% Coordinates of initial crack."
            sw_control_file.WriteLine(str_out)
            str_out = "*CRACK_3"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Cracks(3, 1, 1)) & "," & _
                  Str(Model_Initial_Cracks(3, 1, 2))
            For i = 2 To Model_num_Points_of_initial_Crack(3)
                str_out = str_out & "," & Str(Model_Initial_Cracks(3, i, 1)) & "," & _
                              Str(Model_Initial_Cracks(3, i, 2))
            Next i
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Crack 4 is written only when Model_Num_Crack is at least 4.
        If Model_Num_Crack >= 4 Then
            str_out = "% Coordinates of initial crack."
            sw_control_file.WriteLine(str_out)
            str_out = "*CRACK_4"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Cracks(4, 1, 1)) & "," & _
                  Str(Model_Initial_Cracks(4, 1, 2))
            For i = 2 To Model_num_Points_of_initial_Crack(4)
                str_out = str_out & "," & Str(Model_Initial_Cracks(4, i, 1)) & "," & _
                              Str(Model_Initial_Cracks(4, i, 2))
            Next i
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' This is the last crack block. Cracks beyond the fifth are not written anywhere in the
        ' file.
        If Model_Num_Crack >= 5 Then
            str_out = "% Coordinates of initial crack."
            sw_control_file.WriteLine(str_out)
            str_out = "*CRACK_5"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Cracks(5, 1, 1)) & "," & _
                  Str(Model_Initial_Cracks(5, 1, 2))
            For i = 2 To Model_num_Points_of_initial_Crack(5)
                str_out = str_out & "," & Str(Model_Initial_Cracks(5, i, 1)) & "," & _
                              Str(Model_Initial_Cracks(5, i, 2))
            Next i
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If


        ' Hole blocks are cascaded in the same way as the cracks, for up to eight holes. Each hole
        ' is written as one line containing columns 1, 2 and 3 of its row in Model_Initial_Void.
        If Model_Num_Void >= 1 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_1"
            sw_control_file.WriteLine(str_out)
            ' Exactly three values are written per hole, in column order. Any further columns of
            ' Model_Initial_Void are ignored here.
            str_out = Str(Model_Initial_Void(1, 1)) & "," &
                  Str(Model_Initial_Void(1, 2)) & "," &
                  Str(Model_Initial_Void(1, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 2 is written only when Model_Num_Void is at least 2 and reads row 2 of the array.
        If Model_Num_Void >= 2 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_2"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(2, 1)) & "," &
                  Str(Model_Initial_Void(2, 2)) & "," &
                  Str(Model_Initial_Void(2, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 3 uses the same three-column layout and reads row 3.
        If Model_Num_Void >= 3 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_3"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(3, 1)) & "," &
                  Str(Model_Initial_Void(3, 2)) & "," &
                  Str(Model_Initial_Void(3, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 4 uses the same three-column layout and reads row 4.
        If Model_Num_Void >= 4 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_4"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(4, 1)) & "," &
                  Str(Model_Initial_Void(4, 2)) & "," &
                  Str(Model_Initial_Void(4, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 5 uses the same three-column layout and reads row 5.
        If Model_Num_Void >= 5 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_5"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(5, 1)) & "," &
                  Str(Model_Initial_Void(5, 2)) & "," &
                  Str(Model_Initial_Void(5, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 6 uses the same three-column layout and reads row 6.
        If Model_Num_Void >= 6 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_6"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(6, 1)) & "," &
                  Str(Model_Initial_Void(6, 2)) & "," &
                  Str(Model_Initial_Void(6, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Hole 7 uses the same three-column layout and reads row 7.
        If Model_Num_Void >= 7 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_7"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(7, 1)) & "," &
                  Str(Model_Initial_Void(7, 2)) & "," &
                  Str(Model_Initial_Void(7, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' This is the last hole block. A Model_Num_Void value above 8 still produces only eight
        ' *Hole_Coor_ blocks.
        If Model_Num_Void >= 8 Then
            str_out = "% Define the initial hole."
            sw_control_file.WriteLine(str_out)
            str_out = "*Hole_Coor_8"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Void(8, 1)) & "," &
                  Str(Model_Initial_Void(8, 2)) & "," &
                  Str(Model_Initial_Void(8, 3))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Each inclusion writes two keywords inside one block: the first three columns as
        ' coordinates, then column 4 on its own under a separate material keyword. Only one
        ' separator line follows the pair.
        If Model_Num_Inclusion >= 1 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_1"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(1, 1)) & "," &
                  Str(Model_Initial_Inclusion(1, 2)) & "," &
                  Str(Model_Initial_Inclusion(1, 3))
            sw_control_file.WriteLine(str_out)
            ' The material keyword carries the same number as the coordinate keyword, which keeps
            ' each inclusion's two entries paired by index.
            str_out = "*Circ_Inclu_Mat_1"
            sw_control_file.WriteLine(str_out)
            ' Column 4 is written through Str like everything else, so a value of 2 appears as "
            ' 2".
            str_out = Str(Model_Initial_Inclusion(1, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 2 is written only when Model_Num_Inclusion is at least 2 and reads row 2 of
        ' Model_Initial_Inclusion.
        If Model_Num_Inclusion >= 2 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_2"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(2, 1)) & "," &
                  Str(Model_Initial_Inclusion(2, 2)) & "," &
                  Str(Model_Initial_Inclusion(2, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_2"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(2, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 3 follows the same coordinate-then-material layout.
        If Model_Num_Inclusion >= 3 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_3"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(3, 1)) & "," &
                  Str(Model_Initial_Inclusion(3, 2)) & "," &
                  Str(Model_Initial_Inclusion(3, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_3"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(3, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 4 follows the same coordinate-then-material layout.
        If Model_Num_Inclusion >= 4 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_4"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(4, 1)) & "," &
                  Str(Model_Initial_Inclusion(4, 2)) & "," &
                  Str(Model_Initial_Inclusion(4, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_4"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(4, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 5 follows the same coordinate-then-material layout.
        If Model_Num_Inclusion >= 5 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_5"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(5, 1)) & "," &
                  Str(Model_Initial_Inclusion(5, 2)) & "," &
                  Str(Model_Initial_Inclusion(5, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_5"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(5, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 6 follows the same coordinate-then-material layout.
        If Model_Num_Inclusion >= 6 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_6"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(6, 1)) & "," &
                  Str(Model_Initial_Inclusion(6, 2)) & "," &
                  Str(Model_Initial_Inclusion(6, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_6"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(6, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Inclusion 7 follows the same coordinate-then-material layout.
        If Model_Num_Inclusion >= 7 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_7"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(7, 1)) & "," &
                  Str(Model_Initial_Inclusion(7, 2)) & "," &
                  Str(Model_Initial_Inclusion(7, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_7"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(7, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' This is the last inclusion block. Inclusions beyond the eighth are not written.
        If Model_Num_Inclusion >= 8 Then
            str_out = "% Define the initial inclusion."
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Coor_8"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(8, 1)) & "," &
                  Str(Model_Initial_Inclusion(8, 2)) & "," &
                  Str(Model_Initial_Inclusion(8, 3))
            sw_control_file.WriteLine(str_out)
            str_out = "*Circ_Inclu_Mat_8"
            sw_control_file.WriteLine(str_out)
            str_out = Str(Model_Initial_Inclusion(8, 4))
            sw_control_file.WriteLine(str_out)
            sw_control_file.WriteLine(str_enter)
        End If

        ' Gravity is written only when the flag equals exactly 1, so 0, -99 or any other value
        ' leave the keyword out. Unlike every other block, this one has no trailing separator
        ' line, which makes it the final line of the file.
        If Key_Gravity = 1 Then
            str_out = "% Apply gravity."
            sw_control_file.WriteLine(str_out)
            str_out = "*Key_Gravity"
            sw_control_file.WriteLine(str_out)
            ' Because of the guard above, this line is always " 1".
            str_out = Str(Key_Gravity)
            sw_control_file.WriteLine(str_out)
        End If

        ' Both calls are reached only if every write above succeeds. The sub has no Try/Finally,
        ' so an exception during writing skips them and leaves the partly written file open.
        sw_control_file.Flush()
        ' Closing the writer also closes the FileStream opened at the start, which releases the
        ' file for whatever reads it next.
        sw_control_file.Close()
    End Sub

End Module
