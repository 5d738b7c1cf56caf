''' <summary>
''' Shows the curves of the air regulators AR1 to AR4 that EM2_AR_ENABLED marks, one tab each, at
''' the Graph Settings scales. It only shows them: the Boost/Rev screen edits AR3's curve.
''' </summary>
Public Class Air_Reg_Form

    Private Sub Air_Reg_Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        Me.Hide()
        e.Cancel = True
    End Sub

    Private Sub Air_Reg_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Command Module Data Editor - " + EM2_labelfilename
        For AR_Number As Integer = 0 To 3
            If EM2_AR_ENABLED(AR_Number) = True Then
                Dim zgc As New ZedGraph.ZedGraphControl With {.Dock = DockStyle.Fill}
                AR_Tabs.TabPages.Add("AR" & (AR_Number + 1))
                AR_Tabs.TabPages(AR_Tabs.TabPages.Count - 1).Controls.Add(zgc)

                Dim myPane As ZedGraph.GraphPane = zgc.GraphPane
                myPane.Title.Text = "AR" & (AR_Number + 1) & " PSI Graph"
                myPane.XAxis.Title.Text = "Seconds"
                myPane.YAxis.Title.Text = "P.S.I."
                ' Only the first six slots are curve points; times are stored in hundredths.
                Dim list As New ZedGraph.PointPairList()
                For AR_Point As Integer = 0 To 5
                    list.Add(EM2_AR_Values(AR_Number).On_Time(AR_Point) / 100, EM2_AR_Values(AR_Number).PSI(AR_Point))
                Next
                myPane.AddCurve("", list, System.Drawing.Color.Blue, ZedGraph.SymbolType.Circle)
                If Valid_Setting_Data_Found = True Then
                    myPane.XAxis.Scale.Max = Max_Graph_Seconds(AR_Number)
                    myPane.YAxis.Scale.Max = Max_Graph_Psi(AR_Number)
                Else
                    myPane.XAxis.Scale.Max = Max_Seconds_AR(AR_Number)
                    myPane.YAxis.Scale.Max = Max_PSI_AR(AR_Number)
                End If
                zgc.AxisChange()
            End If
        Next
    End Sub

    Private Sub Main_Menu_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Menu_Button.Click
        Main_Form.Focus()
        Me.Hide()
    End Sub
End Class
