''' <summary>
''' Checks Main_Form end to end: its buttons open each screen, an opened file reaches every screen,
''' a bad file is refused, a saved file reads back the same, and saved graph scales reach the
''' graphs. Saved_Data snapshots the globals by writing them into a new table with Transfer_Data, so
''' two snapshots compare everything the data file holds. Save_Graph_Scales saves AR3 scales through
''' Graph Settings. Forget_Graph_Scales then deletes Graph_Settings.ini and puts AR3 back to 8 s and
''' 700 psi.
''' </summary>
Public Class Main_Form_Tests
    Private Shared Function Saved_Data() As Dictionary(Of String, String())
        Dim data As New Dictionary(Of String, String())
        Transfer_Data(data, False)
        Return data
    End Function

    <Fact>
    Public Sub Each_Button_Opens_Its_Screen()
        Run(Sub()
                Open_Data()
                Main.Timer_Button.PerformClick()
                Main.Air_Regs_Button.PerformClick()
                Main.Boost_Rev_Button.PerformClick()
                Main.CM_Settings_Button.PerformClick()
                Main.Graph_Settings_Button.PerformClick()
                Assert.All(New Form() {Tmr_Form, Regulator_Form, BoostRev_Form, Forms.CM_Settings, Forms.Graph_Settings}, Sub(screen) Assert.True(screen.Visible))
                Assert.All(New PictureBox() {BoostRev_Form.PictureBox1, Forms.CM_Settings.PictureBox3, Forms.Graph_Settings.PictureBox1}, Sub(picture) Assert.NotNull(picture.Image))
                Forms.Graph_Settings.Hide()
            End Sub)
    End Sub

    <Fact>
    Public Sub Opening_A_File_Gives_Every_Screen_Its_Data_And_Name()
        Run(Sub()
                Open_Data()
                Main.Timer_Button.PerformClick()
                Main.Air_Regs_Button.PerformClick()
                Main.Boost_Rev_Button.PerformClick()
                ' Each screen's title ends in the file name alone, without its folder.
                Assert.All(New Form() {Main, Tmr_Form, Regulator_Form, BoostRev_Form}, Sub(screen) Assert.EndsWith(" - Sample_Data.txt", screen.Text))
                Assert.Equal("Wheelie Bar", Tmr_Form.TimerDataGridView(1, 4).Value)
                Assert.Equal({True, True, True, True}, {Main.Save_Button.Enabled, Main.Timer_Button.Enabled, Main.Air_Regs_Button.Enabled, Main.Boost_Rev_Button.Enabled})
            End Sub)
    End Sub

    <Fact>
    Public Sub A_File_That_Cannot_Be_Read_Is_Reported_And_Changes_Nothing()
        Run(Sub()
                Open_Data()
                ' The error message names EM2_UI_Settings, the first name Transfer_Data reads. So
                ' the read stops before any global is set, and the file name and UI settings keep
                ' the sample's values.
                Answer("Open|" & Data_File("Old_EM.txt"), "OK")
                Main.Open_Button.PerformClick()
                Assert.Contains("EM2_UI_Settings", Message(Answered(1)))
                Assert.Equal("Sample_Data.txt", EM2_labelfilename)
                Assert.Equal(95, EM2_UI_Settings(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Saving_Writes_The_Edits_And_Opening_The_Saved_File_Gives_The_Same_Data()
        Run(Sub()
                Open_Data()
                Main.Timer_Button.PerformClick()
                ' Row 1's on time of 2.5 s is saved as 250 hundredths, the second value on its
                ' line.
                Edit(Tmr_Form.TimerDataGridView, 2, 1, "2.5")
                Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
                Dim saved = IO.Path.Combine(folder, "Saved.txt")
                Try
                    Answer("Save|" & saved)
                    Main.Save_Button.PerformClick()
                    Assert.Contains("EM2_Timer_Preset_On_Time=65535,250,250,375,", IO.File.ReadAllText(saved))
                    Dim before = Saved_Data()
                    ' Reopening the saved file and taking a second snapshot checks that writing
                    ' and reading in the invariant culture loses nothing.
                    Open_Data(saved)
                    Assert.Equal(before, Saved_Data())
                Finally
                    IO.Directory.Delete(folder, True)
                End Try
            End Sub)
    End Sub

    ''' <summary>Saves AR scales in Graph Settings, opened from Main_Form.</summary>
    Private Shared Sub Save_Graph_Scales(ByVal seconds As Decimal, ByVal psi As Decimal)
        Main.Graph_Settings_Button.PerformClick()
        Dim settings = Forms.Graph_Settings
        ' AR1 is saved at its starting 8 s and 250 psi, so only AR3's scales differ from the
        ' defaults.
        settings.NumericUpDown1.Value = 8 : settings.ar1_max_psi_setting.Value = 250
        settings.NumericUpDown3.Value = seconds : settings.ar3_max_psi_setting.Value = psi
        settings.SaveButton.PerformClick()
    End Sub

    Private Shared Sub Forget_Graph_Scales()
        IO.File.Delete(Settings_File())
        Max_Graph_Seconds(2) = 8
        Max_Graph_Psi(2) = 700
        Valid_Setting_Data_Found = False
    End Sub

    <Fact>
    Public Sub Saved_Graph_Scales_Reach_Boost_Rev_And_Are_Read_Again_At_The_Next_Start()
        Run(Sub()
                Try
                    Open_Data()
                    Save_Graph_Scales(12, 900)
                    ' The saved line lists the four regulators' seconds in order, so 12 stands
                    ' third, for AR3.
                    Assert.Matches("Max_Graph_Seconds=[\d.]+,[\d.]+,12,", IO.File.ReadAllText(Settings_File()))
                    Main.Boost_Rev_Button.PerformClick()
                    Dim axes = BoostRev_Form.zg2.GraphPane
                    Assert.Equal({12.0, 900.0}, {axes.XAxis.Scale.Max, axes.YAxis.Scale.Max})
                    Edit(BoostRev_Form.BoostRevDataGridView, 2, 0, "150")
                    ' Editing a point redraws the curve but keeps the saved axes.
                    Assert.Equal({12.0, 900.0}, {axes.XAxis.Scale.Max, axes.YAxis.Scale.Max})
                    Max_Graph_Seconds(2) = 8
                    Valid_Setting_Data_Found = False
                    ' A new Main_Form's Load reads Graph_Settings.ini again, bringing back 12 s,
                    ' 900 psi and the flag cleared just above. Using disposes that second form.
                    Using start As New Main_Form
                        start.Show()
                    End Using
                    Assert.True(Valid_Setting_Data_Found)
                    Assert.Equal({12.0, 900.0}, {Max_Graph_Seconds(2), Max_Graph_Psi(2)})
                Finally
                    Forget_Graph_Scales()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Air_Regs_Shows_Each_Enabled_Regulator_At_The_Saved_Scales()
        Run(Sub()
                Try
                    Open_Data()
                    Save_Graph_Scales(10, 600)
                    Main.Air_Regs_Button.PerformClick()
                    Dim tabs = Regulator_Form.AR_Tabs.TabPages.Cast(Of TabPage)
                    ' The tabs show that the sample enables AR1 to AR3 only. AR2's stored times, 0
                    ' to 500 hundredths, show as 0 to 5 s.
                    Assert.Equal({"AR1", "AR2", "AR3"}, tabs.Select(Function(tab) tab.Text))
                    Dim panes = tabs.Select(Function(tab) CType(tab.Controls(0), ZedGraph.ZedGraphControl).GraphPane).ToArray()
                    Dim points = panes(1).CurveList(0).Points
                    Assert.Equal({0.0, 1, 2, 3, 4, 5}, Enumerable.Range(0, points.Count).Select(Function(i) points(i).X))
                    Assert.Equal({50.0, 100, 150, 200, 250, 300}, Enumerable.Range(0, points.Count).Select(Function(i) points(i).Y))
                    ' With saved scales, AR1 shows the 8 s and 250 psi saved for it and AR3 the
                    ' saved 10 s and 600 psi, rather than Max_Seconds_AR and Max_PSI_AR.
                    Assert.Equal({8.0, 250.0, 10.0, 600.0}, {panes(0).XAxis.Scale.Max, panes(0).YAxis.Scale.Max, panes(2).XAxis.Scale.Max, panes(2).YAxis.Scale.Max})
                Finally
                    Forget_Graph_Scales()
                End Try
            End Sub)
    End Sub
End Class
