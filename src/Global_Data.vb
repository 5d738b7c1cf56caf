''' <summary>
''' The state that all screens share: the command module data (EM2_, and EM_ for an old EM file),
''' the fixed limits, the graph scales and the screens that are created once and reused.
''' </summary>
Public Module Global_Data
    ' Grid editing state of the Timer and Boost/Rev screens.
    Public Current_Row As Integer
    Public Current_Column As Integer
    Public Current_Cell_Data As Object
    Public Boost_Current_Column As Integer
    Public Boost_Current_Cell_Data As Object
    Public intAR_Number As Integer
    Public AR_Max_Channel As Integer
    Public Max As Double
    Public strInstring As String
    Public fileStream As System.IO.FileStream
    Public memoryImage As Bitmap

    Public Tmr_Form As Timer_Form
    Public Regulator_Form As Air_Reg_Form
    Public BoostRev_Form As Boost_Rev_Form

    ''' <summary>
    ''' One regulator's curve: slots 0 to 5 are the points (time in hundredths of a second, psi),
    ''' slots 6 and 7 hold the boost rate on and off times and the rate.
    ''' </summary>
    Public Class AR_Data
        Public On_Time(7) As Double
        Public PSI(7) As Double
    End Class

    ' The data file's name, shown at the end of every screen's title.
    Public EM2_labelfilename As String = ""
    Public Timer_Channel_Names(23) As String
    Public EM2_AR_Values() As AR_Data = {New AR_Data, New AR_Data, New AR_Data, New AR_Data}
    Public EM2_AR_Settings(3, 23) As Integer
    Public EM2_Timer_Settings(23) As Integer
    Public EM2_AS_Settings(23) As Integer
    Public EM2_UI_Settings(23) As Integer
    Public EM2_Timer_Preset_On_Time(23) As Integer
    Public EM2_Timer_Preset_Off_Time(23) As Integer
    Public EM2_Timer_Preset_RPM_Pressure(23) As Integer
    Public EM2_Timer_Off_Channel(23) As Integer
    Public EM2_Timer_Channel_Mode(23) As Integer
    ' Bit n of the off-mode word enables the off channel of channel n + 1.
    Public EM2_Turn_Off_Mode As Long
    Public EM2_Turn_Off_Mode_Array(31) As Integer
    Public EM2_Boost_Rate As Integer
    Public EM2_Boost_Rate_On_Time As Integer
    Public EM2_Boost_Rate_Off_Time As Integer
    Public EM2_TIMER_FW_REV As Double
    Public EM2_UI_FW_REV As Double
    Public EM2_AR3_FW_REV As Double
    Public EM2_TIMER_ENABLED As Boolean
    Public EM2_AR_ENABLED(3) As Boolean
    Public PSI_ENABLE As Boolean
    Public EM2_RPM_ENABLE As Boolean

    Public EM_Turn_Off_Mode As Long
    Public EM_Turn_Off_Mode_Array(31) As Integer
    Public EM_Timer_Preset_On_Time(23) As Integer
    Public EM_Timer_Preset_Off_Time(23) As Integer
    Public EM_Timer_Preset_RPM_Pressure(23) As Integer
    Public EM_Timer_Off_Channel(23) As Integer
    Public EM_Timer_Channel_Mode(23) As Integer

    Public Const EM2_Timer_Channels As Integer = 24
    Public Const EM2_Max_Timer_Channel As Integer = 24
    Public Const EM2_Max_Seconds As Double = 8
    Public Const EM2_Max_RPM As Integer = 10000
    Public Const EM2_Max_PSI As Integer = 250
    Public Max_Seconds_AR() As Double = {8, 8, 8, 8}
    Public Max_PSI_AR() As Double = {250, 700, 700, 700}

    ' AR1 to AR4 graph scales, as Graph Settings' controls start; Graph_Settings.ini replaces them.
    Public Max_Graph_Seconds() As Double = {8, 8, 8, 8}
    Public Max_Graph_Psi() As Double = {250, 700, 700, 700}
    Public Valid_Setting_Data_Found As Boolean

    ''' <summary>Spreads the bits of an off-mode word over EM2_Turn_Off_Mode_Array, 1 or 0 each.</summary>
    Public Sub DecToBin(ByVal value As Long, ByVal bits As Integer)
        For bit As Integer = 0 To bits - 1
            EM2_Turn_Off_Mode_Array(bit) = (value >> bit) And 1
        Next
    End Sub

    Public Sub DecToBin_EM(ByVal value As Long, ByVal bits As Integer)
        For bit As Integer = 0 To bits - 1
            EM_Turn_Off_Mode_Array(bit) = (value >> bit) And 1
        Next
    End Sub

    ''' <summary>Builds EM2_Turn_Off_Mode back from EM2_Turn_Off_Mode_Array.</summary>
    Public Sub Recalculate_Off_Mode()
        EM2_Turn_Off_Mode = 0
        For bit As Integer = 0 To 31
            ' A ticked cell may have stored True, which is -1.
            If EM2_Turn_Off_Mode_Array(bit) <> 0 Then EM2_Turn_Off_Mode += 1L << bit
        Next
    End Sub

    ''' <summary>
    ''' Reads a data file's "Name=value" lines into a table of each name's comma-separated values.
    ''' </summary>
    Public Function Read_Data_File(ByVal path As String) As Dictionary(Of String, String())
        Dim data As New Dictionary(Of String, String())
        For Each line As String In System.IO.File.ReadAllLines(path)
            If line.IndexOf("=") > 0 Then data(line.Substring(0, line.IndexOf("="))) = line.Substring(line.IndexOf("=") + 1).Split(","c)
        Next
        Return data
    End Function

    Public Sub Write_Data_File(ByVal path As String, ByVal data As Dictionary(Of String, String()))
        Using writer As New System.IO.StreamWriter(path)
            For Each item In data
                writer.WriteLine(item.Key & "=" & String.Join(",", item.Value))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Moves one global between the program and a data file's table, in the invariant culture:
    ''' reading parses the named values into it (an array in index order), writing puts its values
    ''' under the name. A name missing from the file throws.
    ''' </summary>
    Public Sub Transfer(ByVal data As Dictionary(Of String, String()), ByVal name As String, ByRef value As Object, ByVal reading As Boolean)
        Dim values As Array = If(TypeOf value Is Array, value, New Object() {value})
        Dim valueType As Type = If(TypeOf value Is Array, value.GetType.GetElementType, value.GetType)
        If Not reading Then data(name) = New String(values.Length - 1) {}
        For i As Integer = 0 To values.Length - 1
            If reading Then
                values.SetValue(Convert.ChangeType(data(name)(i), valueType, Globalization.CultureInfo.InvariantCulture), i)
            Else
                data(name)(i) = Convert.ToString(values.GetValue(i), Globalization.CultureInfo.InvariantCulture)
            End If
        Next
        If Not TypeOf value Is Array Then value = values.GetValue(0)
    End Sub

    ''' <summary>The globals of the data file that Main_Form opens and saves.</summary>
    Public Sub Transfer_Data(ByVal data As Dictionary(Of String, String()), ByVal reading As Boolean)
        Transfer(data, "EM2_UI_Settings", EM2_UI_Settings, reading)
        Transfer(data, "EM2_Timer_Settings", EM2_Timer_Settings, reading)
        Transfer(data, "EM2_AS_Settings", EM2_AS_Settings, reading)
        For n As Integer = 0 To 3
            ' One line per regulator, as the settings of one board.
            Dim settings(23) As Integer
            For i As Integer = 0 To 23 : settings(i) = EM2_AR_Settings(n, i) : Next
            Transfer(data, "EM2_AR_Settings_" & n, settings, reading)
            For i As Integer = 0 To 23 : EM2_AR_Settings(n, i) = settings(i) : Next
        Next
        Transfer(data, "Timer_Channel_Names", Timer_Channel_Names, reading)
        Transfer(data, "EM2_Timer_Preset_On_Time", EM2_Timer_Preset_On_Time, reading)
        Transfer(data, "EM2_Timer_Preset_Off_Time", EM2_Timer_Preset_Off_Time, reading)
        Transfer(data, "EM2_Turn_Off_Mode", EM2_Turn_Off_Mode, reading)
        Transfer(data, "EM2_Timer_Off_Channel", EM2_Timer_Off_Channel, reading)
        Transfer(data, "EM2_Timer_Channel_Mode", EM2_Timer_Channel_Mode, reading)
        Transfer(data, "EM2_Timer_Preset_RPM_Pressure", EM2_Timer_Preset_RPM_Pressure, reading)
        For n As Integer = 0 To 3
            Transfer(data, "EM2_AR_On_Time_" & n, EM2_AR_Values(n).On_Time, reading)
            Transfer(data, "EM2_AR_PSI_" & n, EM2_AR_Values(n).PSI, reading)
        Next
        Transfer(data, "EM2_Boost_Rate", EM2_Boost_Rate, reading)
        Transfer(data, "EM2_Boost_Rate_On_Time", EM2_Boost_Rate_On_Time, reading)
        Transfer(data, "EM2_Boost_Rate_Off_Time", EM2_Boost_Rate_Off_Time, reading)
        Transfer(data, "EM2_TIMER_FW_REV", EM2_TIMER_FW_REV, reading)
        Transfer(data, "EM2_UI_FW_REV", EM2_UI_FW_REV, reading)
        Transfer(data, "EM2_AR3_FW_REV", EM2_AR3_FW_REV, reading)
        Transfer(data, "EM2_TIMER_ENABLED", EM2_TIMER_ENABLED, reading)
        Transfer(data, "EM2_AR_ENABLED", EM2_AR_ENABLED, reading)
        Transfer(data, "PSI_ENABLE", PSI_ENABLE, reading)
        Transfer(data, "EM2_RPM_ENABLE", EM2_RPM_ENABLE, reading)
    End Sub

    ''' <summary>
    ''' Asks for an old EM file and reads its timer data into the EM_ globals. A cancelled dialog
    ''' leaves them as they are.
    ''' </summary>
    Public Sub Open_EM_File()
        Dim dialog As New OpenFileDialog With {.Title = "Load Old EM File"}
        If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Dim data = Read_Data_File(dialog.FileName)
            Transfer(data, "EM_Turn_Off_Mode", EM_Turn_Off_Mode, True)
            Transfer(data, "EM_Timer_Preset_On_Time", EM_Timer_Preset_On_Time, True)
            Transfer(data, "EM_Timer_Preset_Off_Time", EM_Timer_Preset_Off_Time, True)
            Transfer(data, "EM_Timer_Preset_RPM_Pressure", EM_Timer_Preset_RPM_Pressure, True)
            Transfer(data, "EM_Timer_Off_Channel", EM_Timer_Off_Channel, True)
            Transfer(data, "EM_Timer_Channel_Mode", EM_Timer_Channel_Mode, True)
        Catch ex As Exception
            MsgBox("Could not read " & dialog.FileName & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>The folder of CM Settings' descriptions file, which also holds Graph_Settings.ini.</summary>
    Public Function Settings_Folder() As String
        Return Left(CM_Settings.sourceFile, InStrRev(CM_Settings.sourceFile, "\"))
    End Function

    Public Function Settings_File() As String
        Return Settings_Folder() & "Graph_Settings.ini"
    End Function

    Public Sub SaveSettingsFile()
        Dim data As New Dictionary(Of String, String())
        Transfer(data, "Max_Graph_Seconds", Max_Graph_Seconds, False)
        Transfer(data, "Max_Graph_Psi", Max_Graph_Psi, False)
        System.IO.Directory.CreateDirectory(Settings_Folder())
        Write_Data_File(Settings_File(), data)
        Valid_Setting_Data_Found = True
    End Sub

    ''' <summary>Reads the saved graph scales, when there are any.</summary>
    Public Sub ReadSettingsFile()
        If Not System.IO.File.Exists(Settings_File()) Then Exit Sub
        Dim data = Read_Data_File(Settings_File())
        Transfer(data, "Max_Graph_Seconds", Max_Graph_Seconds, True)
        Transfer(data, "Max_Graph_Psi", Max_Graph_Psi, True)
        Valid_Setting_Data_Found = True
    End Sub
End Module
