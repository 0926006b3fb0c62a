''' <summary>
''' Starts the main window and checks the display globals read from the settings file at start:
''' magnification 100, background 1, contour palette 4, axis flag 1 and a white background. It then
''' pumps 400 ms while collecting UI thread exceptions, and checks that the timer-updated labels
''' have changed.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Start_reads_the_settings_file_and_the_timers_tick()
        Gui.Run(
            Sub(Main)
                Dim Errors As New List(Of Exception)
                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                Assert.Equal(100.0, Defor_Scale)
                Assert.Equal(1, BackGround_Clor)
                Assert.Equal(4, Contour_Clor)
                Assert.Equal(1, Plot_Coordina_Axis)
                Assert.Equal(System.Drawing.Color.White, Color_BackGround)
                Gui.Pump(400)
                Assert.Empty(Errors)
                Assert.NotEqual("Mouse_x", Main.Label_Mouse_x.Text)
                Assert.EndsWith(" M", Main.Label_Memory_Usage.Text)
                Assert.True(Main.Visible)
            End Sub)
    End Sub

End Class
