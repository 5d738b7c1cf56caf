''' <summary>
''' Drives the timer screen through the user interface and checks that its 24-row grid, mode list
''' and buttons show the loaded data, and that edits, ticks, copy and paste, defaults and old EM
''' files write back to the EM2 timer arrays. Each test first loads Sample_Data.txt through
''' Open_Timer, so every expected value below comes from that file.
''' </summary>
Public Class Timer_Tests
    ''' <summary>
    ''' Reads the default instance on each call, so it always returns the grid of the current
    ''' Tmr_Form.
    ''' </summary>
    Private Shared Function Grid() As DataGridView
        Return Tmr_Form.TimerDataGridView
    End Function

    Private Shared Function Row(ByVal index As Integer) As Object()
        ' Returns the values of columns 0 to 7 of one row: number, name, on time, off time, off
        ' channel enable, off channel, mode and limit.
        Return Enumerable.Range(0, 8).Select(Function(column) Grid()(column, index).Value).ToArray()
    End Function

    Private Shared Sub Open_Timer()
        ' The data must be loaded before the timer screen opens, because the screen fills its grid
        ' from it.
        Open_Data()
        Main.Timer_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub The_Grid_Shows_The_Channels_Of_The_File()
        Run(Sub()
                Open_Timer()
                Assert.Equal(24, Grid.RowCount)
                Assert.Equal({1, "Launch", "On", 7.99, True, 3, "TIMER", 0}, Row(0))
                Assert.Equal({2, "Shift 1", 1.25, 3.0, False, 1, "RPM", 6500}, Row(1))
                Assert.Equal({3, "Shift 2", 2.5, 4.0, True, 2, "PSI", 45}, Row(2))
                ' The off channel enable locks the off time, else the off channel; TIMER locks the limit.
                Assert.Equal({True, False, True}, {Grid()(3, 0).ReadOnly, Grid()(5, 0).ReadOnly, Grid()(7, 0).ReadOnly})
                ' The row 1 values are the reverse of row 0: its enable is clear, so the off time
                ' is editable and the off channel is locked, and its RPM mode leaves the limit
                ' editable.
                Assert.Equal({False, True, False}, {Grid()(3, 1).ReadOnly, Grid()(5, 1).ReadOnly, Grid()(7, 1).ReadOnly})
                Assert.Equal("2.10", Tmr_Form.UI_REV.Text)
                Assert.Equal("1.50", Tmr_Form.Timer_Rev.Text)
                ' The mode list holds the names in index order, so TIMER, RPM and PSI are modes 0,
                ' 1 and 2.
                Assert.Equal({"TIMER", "RPM", "PSI"}, Tmr_Form.Channel_Mode.Items.Cast(Of String))
                Assert.True(Tmr_Form.Button1.Enabled And Tmr_Form.Button7.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Mode_List_And_The_Screen_Buttons_Follow_The_Enable_Flags()
        Run(Sub()
                Open_Data()
                ' The flags are changed after the file is loaded and before the screen opens, so
                ' the screen builds its list from the changed values.
                EM2_RPM_ENABLE = False
                EM2_AR_ENABLED(2) = False
                Main.Timer_Button.PerformClick()
                Assert.Equal({"TIMER", "PSI"}, Tmr_Form.Channel_Mode.Items.Cast(Of String))
                Assert.True(Tmr_Form.Button1.Enabled)
                ' With RPM disabled the Button7 screen is off, while Button1 stays available.
                Assert.False(Tmr_Form.Button7.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Editing_A_Cell_Stores_A_Valid_Value_And_Reverts_A_Bad_One()
        Run(Sub()
                Open_Timer()
                Edit(Grid, 2, 1, "3.5")
                ' Times are kept in hundredths of a second, so 3.5 is stored as 350.
                Assert.Equal(350, EM2_Timer_Preset_On_Time(1))
                Edit(Grid, 2, 1, "soon")
                ' Text that is not a number puts the cell back to its last good value and leaves
                ' the store unchanged.
                Assert.Equal(3.5, Grid()(2, 1).Value)
                Assert.Equal(350, EM2_Timer_Preset_On_Time(1))
                Edit(Grid, 1, 1, "Shifter")
                Assert.Equal("Shifter", Timer_Channel_Names(1))
                Edit(Grid, 6, 0, "PSI")
                ' PSI is item 2 of the mode list, and leaving TIMER unlocks the limit cell.
                Assert.Equal(2, EM2_Timer_Channel_Mode(0))
                Assert.False(Grid()(7, 0).ReadOnly)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_On_Time_Takes_0_To_7_99_Seconds_Or_On()
        Run(Sub()
                Open_Timer()
                Edit(Grid, 2, 3, "7.99")
                Assert.Equal(799, EM2_Timer_Preset_On_Time(3))
                ' Both 8 and -0.01 fall outside 0 to 7.99, so both are rejected and 799 stays.
                Edit(Grid, 2, 3, "8")
                Edit(Grid, 2, 3, "-0.01")
                Assert.Equal(7.99, Grid()(2, 3).Value)
                Assert.Equal(799, EM2_Timer_Preset_On_Time(3))
                Edit(Grid, 2, 3, "on")
                ' The word "on" is stored as 65535 rather than as a time.
                Assert.Equal(65535, EM2_Timer_Preset_On_Time(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Off_Time_Takes_0_To_7_99_Seconds()
        Run(Sub()
                Open_Timer()
                Edit(Grid, 3, 3, "0")
                Assert.Equal(0, EM2_Timer_Preset_Off_Time(3))
                Edit(Grid, 3, 3, "8")
                Edit(Grid, 3, 3, "-1")
                ' Unlike the on time, the off time accepts no word, so "off" is rejected just as 8
                ' and -1 are.
                Edit(Grid, 3, 3, "off")
                Assert.Equal(0.0, Grid()(3, 3).Value)
                Edit(Grid, 3, 3, "7.99")
                Assert.Equal(799, EM2_Timer_Preset_Off_Time(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Off_Channel_Takes_1_To_24()
        Run(Sub()
                Open_Timer()
                Edit(Grid, 5, 0, "24")
                Assert.Equal(24, EM2_Timer_Off_Channel(0))
                Edit(Grid, 5, 0, "25")
                Edit(Grid, 5, 0, "0")
                Edit(Grid, 5, 0, "two")
                ' The cell holds the channel as text, while the array holds it as a number.
                Assert.Equal("24", Grid()(5, 0).Value)
                Assert.Equal(24, EM2_Timer_Off_Channel(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Limit_Is_Up_To_10000_RPM_Or_250_PSI_By_The_Mode()
        Run(Sub()
                Open_Timer()
                Edit(Grid, 7, 1, "10000")
                ' Row 1 is in RPM mode, so 10001 is over the 10000 limit and 10000 stays.
                Edit(Grid, 7, 1, "10001")
                Assert.Equal(10000, EM2_Timer_Preset_RPM_Pressure(1))
                Edit(Grid, 7, 2, "250")
                ' Row 2 is in PSI mode, so its limit is 250, and both 251 and "high" are rejected.
                Edit(Grid, 7, 2, "251")
                Edit(Grid, 7, 2, "high")
                Assert.Equal("250", Grid()(7, 2).Value)
                Assert.Equal(250, EM2_Timer_Preset_RPM_Pressure(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub Ticking_Off_Channel_Enable_Swaps_The_Locked_Cells_And_Recomputes_The_Off_Mode_Word()
        Run(Sub()
                Open_Timer()
                Click_Cell(Grid, 4, 1)
                Assert.Equal(True, Grid()(4, 1).Value)
                Assert.True(Grid()(3, 1).ReadOnly)
                Assert.False(Grid()(5, 1).ReadOnly)
                ' The word has one bit for each enabled row: rows 0 and 2 give 1 + 4 = 5, and
                ' ticking row 1 adds 2 to make 7.
                Assert.Equal(7L, EM2_Turn_Off_Mode)
                Click_Cell(Grid, 4, 0)
                Assert.Equal(False, Grid()(4, 0).Value)
                Assert.False(Grid()(3, 0).ReadOnly)
                Assert.True(Grid()(5, 0).ReadOnly)
                ' Clearing row 0 takes away its bit: 7 - 1 = 6.
                Assert.Equal(6L, EM2_Turn_Off_Mode)
            End Sub)
    End Sub

    <Fact>
    Public Sub Copy_And_Paste_Fill_The_Selected_Cells()
        Run(Sub()
                Open_Timer()
                Grid.CurrentCell = Grid()(2, 1)
                ' Copy takes the current cell, 1.25 from row 1.
                Tmr_Form.CopyToolStripMenuItem.PerformClick()
                Grid.ClearSelection()
                Grid()(2, 4).Selected = True
                Grid()(2, 5).Selected = True
                ' Paste fills each selected cell, and each pasted time is stored just as a typed
                ' one is (1.25 becomes 125).
                Tmr_Form.PasteToolStripMenuItem.PerformClick()
                Assert.Equal({1.25, 1.25}, {Grid()(2, 4).Value, Grid()(2, 5).Value})
                Assert.Equal({125, 125}, {EM2_Timer_Preset_On_Time(4), EM2_Timer_Preset_On_Time(5)})
            End Sub)
    End Sub

    <Fact>
    Public Sub Load_Defaults_Sets_Every_Time_To_7_99_After_A_Yes_Only()
        Run(Sub()
                Open_Timer()
                ' The answer is queued before the click because the confirm box is modal and
                ' blocks the click until it is answered.
                Answer("No")
                Tmr_Form.Button3.PerformClick()
                Assert.Equal(125, EM2_Timer_Preset_On_Time(1))
                Answer("Yes")
                Tmr_Form.Button3.PerformClick()
                ' After Yes, all 48 on and off times become 799, and the grid shows 7.99 in both
                ' time columns.
                Assert.All(EM2_Timer_Preset_On_Time.Concat(EM2_Timer_Preset_Off_Time), Sub(time) Assert.Equal(799, time))
                Assert.All(Enumerable.Range(0, 24), Sub(index) Assert.Equal({7.99, 7.99}, {Grid()(2, index).Value, Grid()(3, index).Value}))
            End Sub)
    End Sub

    <Fact>
    Public Sub Load_Old_EM_File_Takes_Its_Timer_Data()
        Run(Sub()
                Open_Timer()
                ' The answer types the path of the old file into the file dialog and then clicks
                ' Open.
                Answer("Open|" & Data_File("Old_EM.txt"))
                Tmr_Form.Button8.PerformClick()
                Assert.Equal({1, "Launch", 1.0, 1.5, False, 24, "PSI", 0}, Row(0))
                Assert.Equal({2, "Shift 1", 2.0, 2.5, True, 5, "RPM", 7000}, Row(1))
                ' Row 7 of the old file has the on time set to "On".
                Assert.Equal("On", Grid()(2, 7).Value)
                Assert.True(Grid()(3, 1).ReadOnly)
                Assert.Equal(10L, EM2_Turn_Off_Mode)
                Assert.Equal({100, 150, 24, 2, 7000}, {EM2_Timer_Preset_On_Time(0), EM2_Timer_Preset_Off_Time(0), EM2_Timer_Off_Channel(0), EM2_Timer_Channel_Mode(0), EM2_Timer_Preset_RPM_Pressure(1)})
                ' A cancelled dialog leaves the old EM data as it was.
                Answer("Cancel")
                Open_EM_File()
                ' The old EM array and the EM2 arrays are separate; the cancelled dialog leaves
                ' EM_Timer_Preset_On_Time(0) at the 100 loaded above.
                Assert.Equal(100, EM_Timer_Preset_On_Time(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_For_BME_Prints_The_Screen_In_Portrait()
        Run(Sub()
                Open_Timer()
                Dim page = Print_To_PDF(Tmr_Form.Button6)
                ' A page narrower than it is tall is in portrait.
                Assert.True(page(0) < page(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Instructions_Open_Dialog3_Until_OK()
        Run(Sub()
                Open_Timer()
                Answer("OK")
                Tmr_Form.Button2.PerformClick()
                ' Exactly one modal dialog was answered, and it was a Dialog3.
                Assert.IsType(Of Dialog3)(Answered.Single())
                Assert.False(Answered(0).Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Buttons_Move_Between_The_Screens()
        Run(Sub()
                Open_Timer()
                Tmr_Form.Button7.PerformClick()
                ' Each screen hides the one it leaves, so only one of the two forms is visible.
                Assert.True(BoostRev_Form.Visible And Not Tmr_Form.Visible)
                BoostRev_Form.Button1.PerformClick()
                Assert.True(Tmr_Form.Visible And Not BoostRev_Form.Visible)
                Tmr_Form.Button1.PerformClick()
                Assert.True(Regulator_Form.Visible And Not Tmr_Form.Visible)
                Regulator_Form.Main_Menu_Button.PerformClick()
                ' The BoostRev screen is reached again from the main menu to test its Button2 path
                ' to the regulator screen.
                Main.Boost_Rev_Button.PerformClick()
                BoostRev_Form.Button2.PerformClick()
                Assert.True(Regulator_Form.Visible And Not BoostRev_Form.Visible)
                Main.Timer_Button.PerformClick()
                Tmr_Form.Main_Menu_Button.PerformClick()
                ' The Main_Menu_Button hides the timer screen.
                Assert.False(Tmr_Form.Visible)
            End Sub)
    End Sub
End Class
