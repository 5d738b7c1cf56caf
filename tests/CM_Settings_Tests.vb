''' <summary>
''' Checks the CM Settings screen, reached as its default form instance: the module list and
''' settings grid built from the opened data, the description lookups, the number boxes, the help
''' message, printing and the descriptions download. Open_CM_Settings points the descriptions file
''' and its backup into a new temporary folder that it does not create. So a test sees no
''' descriptions unless it passes a file or downloads one. Row reads one grid row's five columns:
''' setting number, value, hex, name and description.
''' </summary>
Public Class CM_Settings_Tests
    Private Shared Function CM() As CM_Settings
        Return Forms.CM_Settings
    End Function

    Private Shared Function Row(ByVal index As Integer) As Object()
        Return Enumerable.Range(0, 5).Select(Function(column) CM.ChannelDataGrid(column, index).Value).ToArray()
    End Function

    ''' <summary>Opens CM Settings through Main_Form with its descriptions file in a new folder.</summary>
    Private Shared Sub Open_CM_Settings(Optional ByVal descriptions As String = Nothing)
        Open_Data()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString)
        ' Both paths are built with "\" in one folder. Settings_Folder cuts sourceFile at its last
        ' "\", and DownloadDialog creates that folder before writing.
        CM.sourceFile = If(descriptions, folder & "\CM_Settings_Descriptions.ini")
        CM.backupFile = folder & "\backup.ini"
        Main.CM_Settings_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub A_Module_From_The_UI_Settings_Word_Shows_Its_24_Settings()
        Run(Sub()
                Open_CM_Settings(IO.Path.Combine(Stubs, "CM_Settings_Descriptions.ini"))
                Assert.Equal({"24 Ch. Timer", "Air Regulator 1", "Low Clutch Regulator", "Air Regulator 3", "Clutch Regulator", "Safety Box"}, CM.ModuleList.Items.Cast(Of String))
                CM.ModuleList.SelectedItem = "Air Regulator 3"
                Assert.Equal(24, CM.ChannelDataGrid.RowCount)
                ' Row 1 is setting 2. Its hex column is the value in base 16: 600 shows as "258",
                ' 140 as "8C" and 123 as "7B".
                Assert.Equal({2, 600, "258", "AR3 2", "AR3 setting 2"}, Row(1))
                Assert.Equal({24, 140, "8C", "Firmware", "AR3 firmware version x 100"}, Row(23))
                CM.ModuleList.SelectedItem = "24 Ch. Timer"
                Assert.Equal({24, "123", "7B", "Firmware", "Timer firmware version x 100"}, Row(23))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Descriptions_Are_Looked_Up_By_Board_Version_And_Setting()
        Run(Sub()
                CM.sourceFile = IO.Path.Combine(Stubs, "CM_Settings_Descriptions.ini")
                CM.Description_Error = False
                ' Get_Name takes the version as a number and Get_Description takes it as text.
                ' Board 6 at version 1.1 has a setting 3, and its setting 22 reads "Unused".
                Assert.Equal({"Safety Box 3", "Safety Box setting 3"}, {CM.Get_Name(6, 1.1, 3), CM.Get_Description(6, "1.1", 3)})
                Assert.Equal({"Unused", "Unused"}, {CM.Get_Name(6, 1.1, 22), CM.Get_Description(6, "1.1", 22)})
                Answer("OK")
                ' Version 9.99 has no section, so the lookup gives "" and exactly one message;
                ' Single would throw on none or on several.
                Assert.Equal("", CM.Get_Name(6, 9.99, 3))
                Assert.StartsWith("Could not find descriptions for your version", Message(Answered.Single()))
                ' After one failure the lookups give nothing, and say nothing more.
                Assert.Equal("", CM.Get_Description(6, "1.1", 3))
                CM.Description_Error = False
                ' Description_Error is reset before each new case, or the lookup would stay
                ' silent. A missing file gives its own message, naming the path.
                CM.sourceFile = IO.Path.Combine(Stubs, "missing.ini")
                Answer("OK")
                Assert.Equal("", CM.Get_Description(6, "1.1", 3))
                Assert.StartsWith("Could not find " & CM.sourceFile, Message(Answered.Single()))
                ' Board 0's section on the first lines, at the same version, does not start the count.
                CM.Description_Error = False
                CM.sourceFile = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".ini")
                IO.File.WriteAllLines(CM.sourceFile, {"{Board 0}", "[fw 1.1]", "~Timer 1; Timer setting 1", "{Board 6}", "[fw 1.1]", "~Safety Box 1; Safety Box setting 1"})
                Assert.Equal("Safety Box setting 1", CM.Get_Description(6, "1.1", 1))
                IO.File.Delete(CM.sourceFile)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Dec_And_Hex_Boxes_Convert_Each_Other()
        Run(Sub()
                Open_CM_Settings()
                CM.DecBox.Value = 255
                ' 255 set in the decimal box reaches the hex box as the same value and shows there
                ' as "FF".
                Assert.Equal({255D, 255D}, {CM.HexBox.Value, CM.DecBox.Value})
                Assert.Equal("FF", CM.HexBox.Text)
                CM.HexBox.Value = 16
                Assert.Equal(16D, CM.DecBox.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub How_To_Shows_The_Steps_On_The_Command_Module()
        Run(Sub()
                Open_CM_Settings()
                Answer("OK")
                CM.Button1.PerformClick()
                Assert.Contains("Press the Home button 17 times", Message(Answered.Single()))
            End Sub)
    End Sub

    <Fact>
    Public Sub Print_Prints_The_Screen_In_Landscape()
        Run(Sub()
                Open_CM_Settings()
                Dim page = Print_To_PDF(CM.PrintButton)
                ' Landscape is checked as the first of the two returned page sizes being larger
                ' than the second.
                Assert.True(page(0) > page(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Update_Descriptions_Downloads_The_File_And_Fills_The_Table_Again()
        Run(Sub()
                Open_CM_Settings()
                Answer("OK")
                CM.ModuleList.SelectedItem = "Safety Box"
                Assert.StartsWith("Could not find", Message(Answered.Single()))
                Dim address = New Uri(Configuration.ConfigurationManager.AppSettings("Descriptions_Address"))
                ' A local server serves the Stubs folder at the host and port of
                ' Descriptions_Address, so the download fetches the stub descriptions file. The
                ' pause lets the server start, and Finally stops it even when an assertion fails.
                Using server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & address.Port & " --bind " & address.Host & " --directory " & Stubs) With {.UseShellExecute = False, .RedirectStandardError = True})
                    Try
                        Threading.Thread.Sleep(1500)
                        CM.Button2.PerformClick()
                        Pump(1000)
                        Assert.Equal("The descriptions file was updated.", Forms.DownloadDialog.Status_Label.Text)
                    Finally
                        server.Kill()
                    End Try
                End Using
                Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(Stubs, "CM_Settings_Descriptions.ini")), IO.File.ReadAllText(CM.sourceFile))
                ' After the download, Update_Table fills the grid again, so Safety Box's first row
                ' now has its name and description.
                Assert.Equal({1, 4, "4", "Safety Box 1", "Safety Box setting 1"}, Row(0))
                Forms.DownloadDialog.Close_Button.PerformClick()
                Assert.False(Forms.DownloadDialog.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_Failed_Download_Is_Reported_And_Keeps_The_Old_File()
        Run(Sub()
                Open_CM_Settings()
                IO.Directory.CreateDirectory(Settings_Folder())
                ' With no server running the download throws, and DownloadDialog copies the backup
                ' back over sourceFile, so "old" is what remains.
                IO.File.WriteAllText(CM.sourceFile, "old")
                CM.Button2.PerformClick()
                Pump(1000)
                Assert.StartsWith("The descriptions file could not be downloaded", Forms.DownloadDialog.Status_Label.Text)
                Assert.Equal("old", IO.File.ReadAllText(CM.sourceFile))
                Forms.DownloadDialog.Close_Button.PerformClick()
            End Sub)
    End Sub
End Class
