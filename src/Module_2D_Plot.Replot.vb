' Redraws the main plot window for the view that Wind_Object selects, passing the zoom and pan
' values unchanged to the matching plot routine for mesh (1), deformation (2), model (3) or
' contour (4). Each branch first clears the shared graphics surface Gra to the background colour
' so the new drawing does not overlay the old one, then sets the main form's cursor back to the
' default arrow. With Wind_Object 0 the window is only cleared. A value outside 0 to 4 leaves both
' the surface and the cursor untouched.
Partial Module Module_2D_Plot
    '=========================================================================================
    Public Sub GUI_Window_Replot(ByVal c_Zoom, ByVal c_Move_H, ByVal c_Move_V)
        If Wind_Object = 0 Then
            Gra.Clear(Color_BackGround)
            MainForm.Cursor = System.Windows.Forms.Cursors.Default '箭头
        ElseIf Wind_Object = 1 Then
            Gra.Clear(Color_BackGround)
            Call GUI_Window_PLOT_Mesh(c_Zoom, c_Move_H, c_Move_V)
            MainForm.Cursor = System.Windows.Forms.Cursors.Default '箭头
            '-------------------------------------------------------------------------
        ElseIf Wind_Object = 2 Then
            Gra.Clear(Color_BackGround)
            Call GUI_Window_PLOT_Deformation(c_Zoom, c_Move_H, c_Move_V)
            MainForm.Cursor = System.Windows.Forms.Cursors.Default '箭头
            '-------------------------------------------------------------------------
        ElseIf Wind_Object = 3 Then
            Gra.Clear(Color_BackGround)
            Call GUI_Window_PLOT_Model(c_Zoom, c_Move_H, c_Move_V)
            MainForm.Cursor = System.Windows.Forms.Cursors.Default '箭头
            '-------------------------------------------------------------------------
            '-------------------------------------------------------------------------
        ElseIf Wind_Object = 4 Then
            Gra.Clear(Color_BackGround)
            Call GUI_Window_PLOT_Contour(c_Zoom, c_Move_H, c_Move_V)
            MainForm.Cursor = System.Windows.Forms.Cursors.Default '箭头
            '-------------------------------------------------------------------------
            '-------------------------------------------------------------------------
        End If
    End Sub
End Module
