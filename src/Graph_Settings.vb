''' <summary>
''' Edits the per-regulator graph limits: four time windows in Max_Graph_Seconds and four pressure
''' ceilings in Max_Graph_Psi, where index 0–3 pairs with the numbered controls on this form. Load
''' copies the shared arrays into the controls. Saving copies them back, calls SaveSettingsFile,
''' rebuilds any existing regulator form, then returns focus to Main_Form and hides this form.
''' </summary>
Public Class Graph_Settings
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click


        Max_Graph_Seconds(0) = NumericUpDown1.Value
        Max_Graph_Seconds(1) = NumericUpDown2.Value
        Max_Graph_Seconds(2) = NumericUpDown3.Value
        Max_Graph_Seconds(3) = NumericUpDown4.Value


        Max_Graph_Psi(0) = ar1_max_psi_setting.Value
        Max_Graph_Psi(1) = ar2_max_psi_setting.Value
        Max_Graph_Psi(2) = ar3_max_psi_setting.Value
        Max_Graph_Psi(3) = ar4_max_psi_setting.Value

        SaveSettingsFile()


        ' With no regulator form nothing is rebuilt; otherwise the open one is closed and a new
        ' Air_Reg_Form is assigned but not shown here.
        If Regulator_Form Is Nothing Then
        Else
            Regulator_Form.Close()
            Regulator_Form = New Air_Reg_Form
           
        End If

      
        Main_Form.Focus()
        ' Hiding keeps this instance, and Load runs only on first show, so reopening it later does
        ' not reload the arrays into the controls.
        Me.Hide()


    End Sub

    Private Sub Graph_Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A NumericUpDown throws ArgumentOutOfRangeException if a stored value lies outside its
        ' Minimum–Maximum range.
        NumericUpDown1.Value = Max_Graph_Seconds(0)
        NumericUpDown2.Value = Max_Graph_Seconds(1)
        NumericUpDown3.Value = Max_Graph_Seconds(2)
        NumericUpDown4.Value = Max_Graph_Seconds(3)

        ar1_max_psi_setting.Value = Max_Graph_Psi(0)
        ar2_max_psi_setting.Value = Max_Graph_Psi(1)
        ar3_max_psi_setting.Value = Max_Graph_Psi(2)
        ar4_max_psi_setting.Value = Max_Graph_Psi(3)

    End Sub


    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Max_Graph_Seconds(0) = NumericUpDown1.Value
        Max_Graph_Seconds(1) = NumericUpDown2.Value
        Max_Graph_Seconds(2) = NumericUpDown3.Value
        Max_Graph_Seconds(3) = NumericUpDown4.Value

        SaveSettingsFile()
        Regulator_Form.Close()
        Regulator_Form = New Air_Reg_Form
        Me.Hide()

    End Sub

End Class
