' Edits six time and pressure points held in entry 2 of EM2_AR_Values, shown both as a six-row
' grid and as a curve that can be dragged. Either kind of edit is clamped and written back into
' the shared On_Time and PSI arrays, with time stored in hundredths of a second. Those arrays are
' then sorted together by time, and both views are rebuilt from them. Load runs
' CreateBoostRevGraph before populate_Boost_graph, which adds the curve that both edit handlers
' read as CurveList(0). Each method that reads intAR_Number first sets it to 2.
Imports ZedGraph


Public Class Boost_Rev_Form

    ''' <summary>
    ''' Closing by the user only hides the form, so the one instance and its edited values stay
    ''' alive until the application exits.
    ''' </summary>
    Private Sub Boost_Rev_Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any other close reason, such as application exit, is left alone so the form really
        ' closes.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        Me.Hide()
        e.Cancel = True
    End Sub

    Private Sub Boost_Rev_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Width 4 with two decimals, so 1.5 shows as "1.50".
        Regulator_Rev.Text = String.Format("{0,4:F2}", EM2_AR3_FW_REV)
        'want to show gridview
        BoostRevDataGridView.RowCount = 6
        'want channel numbers to be read only
        BoostRevDataGridView.Columns(0).ReadOnly = True
        BoostRevDataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.[True] 'this line will fix wrapping "on changes The propertys didn't work.

        ' Axes and editing are set up first; the curve is added afterwards by
        ' populate_Boost_graph.
        Call CreateBoostRevGraph(zg2)
        intAR_Number = 2
        ' Button2 is only ever enabled here, never disabled, and only when the first entry of
        ' EM2_AR_ENABLED is True.
        If EM2_AR_ENABLED(0) = True Then Button2.Enabled = True

        populate_Boost_graph()

        'want cells populated
        Call SetSize()
        ' Stored values are scaled integers: on and off times in hundredths of a second, the rate
        ' in thousandths, so a stored 250 shows as 2.5. Setting Value can raise the ValueChanged
        ' handlers below, which write the value straight back.
        Boost_Rate_On_Time_Box.Value = EM2_Boost_Rate_On_Time / 100
        Boost_Rate_Off_Time_Box.Value = EM2_Boost_Rate_Off_Time / 100
        Boost_Rate_Box.Value = EM2_Boost_Rate / 1000

        'decimals place shift relative to how fast zg clock ticks
        Dim Rev_Interval As String

        ' The setting is scaled by 0.05 and kept as text, so a setting of 20 gives "1", which the
        ' width of 2 pads to "Trip Rate/ 1Sec".
        Rev_Interval = EM2_AR_Settings(2, 20) * 0.05
        Boost_Rate_Label.Text = String.Format("Trip Rate/{0,2:D2}Sec", Rev_Interval)
    End Sub

    Private Sub Main_Menu_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Menu_Button.Click
        Main_Form.Focus()
        Me.Hide()
    End Sub

    Private Sub BoostRevDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles BoostRevDataGridView.CellBeginEdit
        intAR_Number = 2
        ' Saves the value before editing so CellEndEdit can restore it on bad input. CellEndEdit
        ' reads the saved column rather than its own event arguments.
        Boost_Current_Cell_Data = BoostRevDataGridView.CurrentCell.Value
        Boost_Current_Column = BoostRevDataGridView.CurrentCell.ColumnIndex
    End Sub
    Private Sub BoostRevDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BoostRevDataGridView.CellContentClick

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BoostRevDataGridView.Select()

        ' The single-line If runs both statements only when Tmr_Form is Nothing, so one Timer_Form
        ' is created and reused. The Show on the next line runs every time.
        If Tmr_Form Is Nothing Then Tmr_Form = New Timer_Form : Tmr_Form.Show()
        Tmr_Form.Show()
        Tmr_Form.Focus()
        Me.Hide()
    End Sub

    Private Sub Regulator_Rev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Regulator_Rev.TextChanged

    End Sub

    Public Sub CreateBoostRevGraph(ByVal zgc As ZedGraphControl)

        Dim myPane3 As GraphPane = zgc.GraphPane
        ' Set the graphpane titles and axis labels
        myPane3.Title.Text = "Boost Rev Max PSI Graph"
        myPane3.XAxis.Title.Text = "Seconds"
        myPane3.YAxis.Title.Text = "P.S.I."

        ' Shift plus left-drag moves points both horizontally and vertically, and each drag raises
        ' PointEditEvent, handled in zg2_PointEditEvent.
        zgc.IsEnableHEdit = True
        zgc.IsEnableVEdit = True
        zgc.EditButtons = MouseButtons.Left
        zgc.EditModifierKeys = Keys.Shift
        zgc.IsShowPointValues = True
        intAR_Number = 2
        ' Y gridlines fall every 25 psi with minor ticks every 5; X falls every second with
        ' quarter-second ticks.
        myPane3.YAxis.Scale.MajorStep = 25
        myPane3.XAxis.Scale.MajorStep = 1
        myPane3.YAxis.Scale.MinorStep = 5     'new line added today Dec 20, 2012
        myPane3.XAxis.Scale.MinorStep = 0.25    'new line added today Dec 20, 2012

        myPane3.YAxis.Scale.Format = "###"
        ' This assignment replaces the "###" format set on the line above.
        myPane3.YAxis.Scale.Format = "##.##"   '### hashtag represents wild card thing.
        myPane3.YAxis.Scale.Max = Max_PSI_AR(intAR_Number)  '<--Default settings exicuted here.
        ' With valid settings the axes use Max_Graph_Psi and Max_Graph_Seconds. Otherwise they use
        ' Max_PSI_AR and Max_Seconds_AR, the same limits the edit handlers clamp to.
        If Valid_Setting_Data_Found = True Then
            myPane3.YAxis.Scale.Max = Max_Graph_Psi(intAR_Number)
            myPane3.XAxis.Scale.Max = Max_Graph_Seconds(intAR_Number)
        Else
            myPane3.XAxis.Scale.Max = Max_Seconds_AR(intAR_Number)
            myPane3.YAxis.Scale.Max = Max_PSI_AR(intAR_Number)
        End If

        Me.Text = "Cydaza Command Module Data Editor - " + EM2_labelfilename

        ' Button1 is only enabled here, never disabled.
        If EM2_TIMER_ENABLED = True Then Button1.Enabled = True
    End Sub
    Private Sub SetSize()

        ' Leaves a strip 200 pixels wide on the right and 130 pixels high at the bottom;
        ' SetBoostSize repeats this sizing on resize.
        zg2.Location = New Point(10, 10)

        zg2.Size = New System.Drawing.Size(Me.ClientRectangle.Width - 200, Me.ClientRectangle.Height - 130)
    End Sub
    Public Sub populate_Boost_graph()

        Dim list3 As New PointPairList()

        ' Get a reference to the GraphPane instance in the ZedGraphControl
        Dim myPane3 As GraphPane = zg2.GraphPane
        intAR_Number = 2
        'should limit "other tabs and should be ableto fix issue going back or forth on tabs.
        BoostRevDataGridView.Columns(1).HeaderText = "Time"
        BoostRevDataGridView.Columns(2).HeaderText = "P.S.I."

        ' AR_Max_Channel is shared state, set to 6 again in zg2_PointEditEvent.
        AR_Max_Channel = 6

        For AR_Rev_Channel As Integer = 1 To AR_Max_Channel
            ' On_Time is stored in hundredths of a second, so 150 plots at 1.5 s, while PSI is
            ' used unscaled. Row i-1 shows channel number i.
            Dim Rev_Extracted As Double = EM2_AR_Values(intAR_Number).On_Time(AR_Rev_Channel - 1) / 100, PSI_Extracted As Double = EM2_AR_Values(intAR_Number).PSI(AR_Rev_Channel - 1)
            BoostRevDataGridView.Rows(AR_Rev_Channel - 1).Cells(0).Value = AR_Rev_Channel
            BoostRevDataGridView.Rows(AR_Rev_Channel - 1).Cells(1).Value = EM2_AR_Values(intAR_Number).On_Time(AR_Rev_Channel - 1) / 100
            BoostRevDataGridView.Rows(AR_Rev_Channel - 1).Cells(2).Value = PSI_Extracted

            list3.Add(Rev_Extracted, PSI_Extracted)

        Next
        ' AddCurve appends to CurveList, so a second call without clearing adds another curve;
        ' repopulate_boost_graph clears the list first.
        myPane3.AddCurve("", list3, System.Drawing.Color.Blue, SymbolType.Circle)
        myPane3.Chart.Fill = New Fill(System.Drawing.Color.White, System.Drawing.Color.LightGoldenrodYellow, 45.0F)
        ' Fill the axis background with a gradient
        myPane3.Fill = New Fill(System.Drawing.Color.White, System.Drawing.Color.FromArgb(220, 220, 255), 45.0F)
        BoostRevDataGridView.FirstDisplayedScrollingColumnIndex = 0 ' hide x value put this in as result of movement of gridview janky thing.

    End Sub

    Private Sub Boost_Rate_Box_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Boost_Rate_Box.ValueChanged
        ' The rate is stored in thousandths, so 1.25 becomes 1250, and it is also copied to PSI
        ' slot 7. Slots 6 and 7 lie outside the 0 to 5 range that is plotted and sorted.
        EM2_Boost_Rate = Boost_Rate_Box.Value * 1000
        EM2_AR_Values(2).PSI(7) = EM2_Boost_Rate
    End Sub

    Private Sub Boost_Rate_On_Time_Box_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Boost_Rate_On_Time_Box.ValueChanged
        ' Hundredths of a second, so 0.5 becomes 50, stored in On_Time slot 6, which sorting never
        ' moves.
        EM2_Boost_Rate_On_Time = Boost_Rate_On_Time_Box.Value * 100
        EM2_AR_Values(2).On_Time(6) = EM2_Boost_Rate_On_Time
    End Sub

    Private Sub Boost_Rate_Off_Time_Box_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Boost_Rate_Off_Time_Box.ValueChanged
        ' Stored in On_Time slot 7, beside the on time in slot 6.
        EM2_Boost_Rate_Off_Time = Boost_Rate_Off_Time_Box.Value * 100
        EM2_AR_Values(2).On_Time(7) = EM2_Boost_Rate_Off_Time
    End Sub

    Private Sub BoostRevDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BoostRevDataGridView.CellEndEdit
        'Instance 1 to tack readings from pane and bring it over to array
        Dim myPane3 As GraphPane = zg2.GraphPane
        ' Relies on curve 0 having been added by populate_Boost_graph.
        Dim Boost_Curve As LineItem = CType(myPane3.CurveList(0), LineItem)
        'CHECK TO SEE IF IT'S GOING TO BE NUMERIC
        intAR_Number = 2
        If Boost_Current_Column = 1 Or Boost_Current_Column = 2 Then
            ' Non-numeric input restores the saved value and exits before the arrays are touched.
            If Not IsNumeric(BoostRevDataGridView.CurrentCell.Value) Then
                BoostRevDataGridView.CurrentCell.Value = Boost_Current_Cell_Data
                Exit Sub
            End If
            If Boost_Current_Column = 1 Then 'From Editor to data Array
                BoostRevDataGridView.FirstDisplayedScrollingColumnIndex = 0 ' hide x value put this in as result of movement of gridview janky thing.
                ' An out-of-range entry is reverted, but processing continues, so the restored
                ' value is what gets written back below.
                If CDbl(BoostRevDataGridView.CurrentCell.Value) < 0 Then BoostRevDataGridView.CurrentCell.Value = Boost_Current_Cell_Data 'Replaces entry with current data
                ' The limit is Max_Seconds_AR even when the axis shows Max_Graph_Seconds.
                If CDbl(BoostRevDataGridView.CurrentCell.Value) > Max_Seconds_AR(intAR_Number) Then BoostRevDataGridView.CurrentCell.Value = Boost_Current_Cell_Data 'Replaces entry with current data
            End If

            If Boost_Current_Column = 2 Then 'IF EDITOR IS IN PSI COLUMN
                If CDbl(BoostRevDataGridView.CurrentCell.Value) < 0 Or CDbl(BoostRevDataGridView.CurrentCell.Value) > Max_PSI_AR(intAR_Number) Then BoostRevDataGridView.CurrentCell.Value = Boost_Current_Cell_Data 'Replaces entry with current data
            End If 'EDITOR TO DATA ARRAY

        End If
        ' Copies all six rows, not just the edited one, so the arrays match the grid. Time goes
        ' back to hundredths, so 1.5 becomes 150.
        If Boost_Current_Column < 3 Then
            For Boost_Entries As Integer = 0 To 5
                EM2_AR_Values(intAR_Number).On_Time(Boost_Entries) = Math.Round(BoostRevDataGridView.Rows(Boost_Entries).Cells(1).Value * 100, 2)
                EM2_AR_Values(intAR_Number).PSI(Boost_Entries) = BoostRevDataGridView.Rows(Boost_Entries).Cells(2).Value

                Boost_Curve.Points.Item(Boost_Entries).X = EM2_AR_Values(intAR_Number).On_Time(Boost_Entries) / 100
                Boost_Curve.Points.Item(Boost_Entries).Y = EM2_AR_Values(intAR_Number).PSI(Boost_Entries)
            Next
        End If 'End of package from data grid to der array
        ' Sorts the first six On_Time entries and moves PSI with them, so each time keeps its
        ' pressure. Times 3 and 1 with psi 10 and 20 become 1 and 3 with 20 and 10.
        Array.Sort(EM2_AR_Values(intAR_Number).On_Time, EM2_AR_Values(intAR_Number).PSI, 0, 6)
        BoostRevDataGridView.Capture = False
        ' Rebuilding both views from the sorted arrays puts the grid rows and curve points in time
        ' order.
        Call repopulate_boost_graph()
        Call Repopulate_Boost_Grid()
        zg2.Refresh()
    End Sub

    Public Sub repopulate_boost_graph()

        intAR_Number = 2
        Dim myPane3 As GraphPane = zg2.GraphPane
        ' Clearing first keeps a single curve as CurveList(0); the axis ranges are then reapplied
        ' with the same rule as CreateBoostRevGraph.
        myPane3.CurveList.Clear()
        Call populate_Boost_graph()
        myPane3.YAxis.Scale.Max = Max_PSI_AR(intAR_Number)
        If Valid_Setting_Data_Found = True Then
            myPane3.YAxis.Scale.Max = Max_Graph_Psi(intAR_Number)
            myPane3.XAxis.Scale.Max = Max_Graph_Seconds(intAR_Number)
        Else
            myPane3.XAxis.Scale.Max = Max_Seconds_AR(intAR_Number)
            myPane3.YAxis.Scale.Max = Max_PSI_AR(intAR_Number)
        End If
        zg2.Refresh()

    End Sub

    Public Sub Repopulate_Boost_Grid()
        'load all of the entries from the DER array
        BoostRevDataGridView.DefaultCellStyle.WrapMode = DataGridViewTriState.[True] 'this line will fix wrapping "on changes The propertys didn't work.

        intAR_Number = 2
        For Boost_Entries As Integer = 1 To 6
            BoostRevDataGridView.Columns(1).HeaderText = "Time"
            BoostRevDataGridView.Columns(2).HeaderText = "P.S.I."
            BoostRevDataGridView.Rows(Boost_Entries - 1).Cells(0).Value = Boost_Entries
            BoostRevDataGridView.Rows(Boost_Entries - 1).Cells(1).Value = EM2_AR_Values(intAR_Number).On_Time(Boost_Entries - 1) / 100 'Must convert to seconds for display
            ' Int drops the fraction for display, so 12.7 shows as 12, unlike
            ' populate_Boost_graph, which shows the raw value.
            BoostRevDataGridView.Rows(Boost_Entries - 1).Cells(2).Value = Int(EM2_AR_Values(intAR_Number).PSI(Boost_Entries - 1))
        Next

    End Sub
    ''' <summary>
    ''' Runs after a point is dragged and clamps every point, not only iPt: Y is held to 0 through
    ''' Max_PSI_AR and X to at most Max_Seconds_AR. Any X at or below zero is stored as time 0.
    ''' Otherwise values are truncated, so X 1.237 and Y 45.9 store 123 and 45.
    ''' </summary>
    Private Function zg2_PointEditEvent(ByVal sender As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String Handles zg2.PointEditEvent
        Dim myPane3 As GraphPane = zg2.GraphPane
        intAR_Number = 2
        Dim Rev_Curve As LineItem = CType(myPane3.CurveList(0), LineItem)
        AR_Max_Channel = 6
        For AR_Max_Channel_Counter As Integer = 1 To AR_Max_Channel
            If Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y < 0 Then Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y = 0
            If Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).X > Max_Seconds_AR(intAR_Number) Then Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).X = Max_Seconds_AR(intAR_Number)
            If Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y > Max_PSI_AR(intAR_Number) Then Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y = Max_PSI_AR(intAR_Number)
            If Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).X * 100 <= 0 Then
                EM2_AR_Values(intAR_Number).On_Time(AR_Max_Channel_Counter - 1) = 0
                EM2_AR_Values(intAR_Number).PSI(AR_Max_Channel_Counter - 1) = Int(Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y)
            Else
                EM2_AR_Values(intAR_Number).PSI(AR_Max_Channel_Counter - 1) = Int(Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).Y)
                EM2_AR_Values(intAR_Number).On_Time(AR_Max_Channel_Counter - 1) = Int(Rev_Curve.Points.Item(AR_Max_Channel_Counter - 1).X * 100)
            End If
        Next

        ' Same paired sort as CellEndEdit, keeping each time with its pressure.
        Array.Sort(EM2_AR_Values(intAR_Number).On_Time, EM2_AR_Values(intAR_Number).PSI, 0, 6)

        ' Rebuilding replaces the dragged curve with one drawn from the sorted, truncated arrays.
        Call repopulate_boost_graph()
        Call Repopulate_Boost_Grid()

    End Function
    Private Sub Boost_Rev_Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call SetBoostSize()
    End Sub
    Private Sub SetBoostSize()
        zg2.Location = New Point(10, 10)
        zg2.Size = New System.Drawing.Size(Me.ClientRectangle.Width - 200, Me.ClientRectangle.Height - 130)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        BoostRevDataGridView.Select()
        ' The single-line If/Else creates one Air_Reg_Form and shows it; later clicks reuse it,
        ' and this form hides either way.
        If Regulator_Form Is Nothing Then Regulator_Form = New Air_Reg_Form() : Regulator_Form.Show() Else Regulator_Form.Show()
        Me.Hide()
    End Sub

End Class
