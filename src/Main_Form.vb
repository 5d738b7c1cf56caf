''' <summary>
''' The main menu: opens and saves the data file and opens each screen. The Timer, Air Regs and
''' Boost/Rev screens are created on first use and reused, as the screens do for each other.
''' </summary>
Public Class Main_Form

    ''' <summary>
    ''' Reads Graph_Settings.ini before any screen is opened from here, so Air Regs and Boost/Rev
    ''' draw at the saved scales. With no file, the default scales stay and Valid_Setting_Data_Found
    ''' stays False.
    ''' </summary>
    Private Sub Main_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadSettingsFile()
    End Sub

    ''' <summary>
    ''' A cancelled dialog does nothing. A read that throws is reported and returns before the
    ''' title, the screens and the buttons change.
    ''' </summary>
    Private Sub Open_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_Button.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Transfer_Data(Read_Data_File(OpenFileDialog1.FileName), True)
        Catch ex As Exception
            MsgBox("Could not read " & OpenFileDialog1.FileName & ": " & ex.Message)
            Exit Sub
        End Try
        EM2_labelfilename = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
        Me.Text = "Command Module Data Editor - " & EM2_labelfilename

        ' Screens made from the old data are dropped, so they load the new data when opened again.
        If Tmr_Form IsNot Nothing Then Tmr_Form.Dispose() : Tmr_Form = Nothing
        If Regulator_Form IsNot Nothing Then Regulator_Form.Dispose() : Regulator_Form = Nothing
        If BoostRev_Form IsNot Nothing Then BoostRev_Form.Dispose() : BoostRev_Form = Nothing
        ' Clearing the default instance makes the next use of CM_Settings build a new form from
        ' the new data. The three screens above are likewise rebuilt when their buttons next
        ' create them.
        My.Forms.CM_Settings = Nothing

        ' Air Regs follows only AR1's flag, and Boost/Rev only AR3's, the regulator that screen
        ' edits. Save is turned on here, once a file has been read.
        Timer_Button.Enabled = EM2_TIMER_ENABLED
        Air_Regs_Button.Enabled = EM2_AR_ENABLED(0)
        Boost_Rev_Button.Enabled = EM2_AR_ENABLED(2)
        Save_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' Transfer_Data puts every global it names into a new table, which is saved as "Name=values"
    ''' lines. A cancelled dialog writes nothing.
    ''' </summary>
    Private Sub Save_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Button.Click
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim data As New Dictionary(Of String, String())
        Transfer_Data(data, False)
        Write_Data_File(SaveFileDialog1.FileName, data)
    End Sub

    Private Sub Timer_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Button.Click
        If Tmr_Form Is Nothing Then Tmr_Form = New Timer_Form
        Tmr_Form.Show()
        Tmr_Form.Focus()
    End Sub

    ''' <summary>
    ''' The form outlives a user's close, because its closing handler hides it instead. So this
    ''' creates it only on first use, or after opening a file has dropped it.
    ''' </summary>
    Private Sub Air_Regs_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Air_Regs_Button.Click
        If Regulator_Form Is Nothing Then Regulator_Form = New Air_Reg_Form
        Regulator_Form.Show()
        Regulator_Form.Focus()
    End Sub

    Private Sub Boost_Rev_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Boost_Rev_Button.Click
        If BoostRev_Form Is Nothing Then BoostRev_Form = New Boost_Rev_Form
        BoostRev_Form.Show()
        BoostRev_Form.Focus()
    End Sub

    Private Sub CM_Settings_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_Settings_Button.Click
        CM_Settings.Show()
        CM_Settings.Focus()
    End Sub

    Private Sub Graph_Settings_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Graph_Settings_Button.Click
        Graph_Settings.Show()
        Graph_Settings.Focus()
    End Sub
End Class
