' Edits per-channel timer settings held in shared EM2_ arrays through TimerDataGridView, whose
' columns are 0 channel number, 1 name, 2 on time, 3 off time, 4 off-mode checkbox, 5 off channel,
' 6 mode and 7 RPM or pressure preset. Load fills the grid from the arrays. Each edit saves the
' cell's position and old value in the shared Current_Row, Current_Column and Current_Cell_Data
' when it begins, and Validate_Grid_Data then either writes the new value back to the arrays or
' restores the old one. Times are kept in hundredths of a second, and an on time of 65535 is shown
' as "On". Other buttons show sibling forms, print a screen capture of the form, load default
' times, or import values read by Open_EM_File.
Imports System.Drawing.Printing

Public Class Timer_Form
    'PRINT '''''''''''SUPPORT----------------------
    Dim WithEvents printDocument3 As New PrintDocument
    '=--------------------------------------------------
    Private Sub Timer_Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'used to keep from closing, call main form (stash for later use)
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' Any other close reason, such as the application exiting, leaves through the Exit Sub
        ' above, and the form then closes normally.
        Me.Hide()
        ' Closing by the user is cancelled and the form is only hidden, so the same instance and
        ' its grid contents are reused when it is shown again.
        e.Cancel = True
    End Sub
    Private Sub Timer_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Column 0 is unlocked only while the rows are created and is then locked, so channel
        ' numbers cannot be edited. Setting RowCount to 1 first trims any existing rows before the
        ' grid is sized to one row per channel.
        Me.TimerDataGridView.Columns(0).ReadOnly = False
        Me.TimerDataGridView.RowCount = 1
        Me.TimerDataGridView.RowCount = EM2_Timer_Channels
        Me.TimerDataGridView.Columns(0).ReadOnly = True

        ' The format right-aligns the value in four characters with two decimals, so a revision of
        ' 1.5 shows as "1.50".
        Me.Timer_Rev.Text = String.Format("{0,4:F2}", EM2_TIMER_FW_REV)
        Me.UI_REV.Text = String.Format("{0,4:F2}", EM2_UI_FW_REV)

        ' TIMER is always offered. RPM needs EM2_RPM_ENABLE, and the two PSI branches together add
        ' PSI whenever PSI_ENABLE is true, whatever the RPM setting. Load runs once per instance
        ' because closing only hides the form, so these items are added only once.
        Channel_Mode.Items.Add("TIMER")
        If EM2_RPM_ENABLE = True Then
            Channel_Mode.Items.Add("RPM")
        End If
        If PSI_ENABLE = True And EM2_RPM_ENABLE = True Then
            Channel_Mode.Items.Add("PSI")
        End If
        If PSI_ENABLE = True And EM2_RPM_ENABLE = False Then
            Channel_Mode.Items.Add("PSI")
        End If

        Me.Text = "Cydaza Command Module Data Editor - " & EM2_labelfilename

        'enable buttons
        If EM2_AR_ENABLED(0) = True Then
            ' The buttons are only ever enabled here, never disabled, so when an EM2_AR_ENABLED
            ' entry is false the button keeps its designer state.
            Button1.Enabled = True
        End If

        If (EM2_AR_ENABLED(2) = True) Then
            Button7.Enabled = True
        End If

        ' Runs before the loop, which reads EM2_Turn_Off_Mode_Array as one 0 or 1 flag per
        ' channel.
        DecToBin(EM2_Turn_Off_Mode, 32)

        ' Channel numbers shown in column 0 start at 1, but grid rows and array slots start at 0,
        ' hence counter - 1 for every index.
        For counter = 1 To EM2_Timer_Channels
            Me.TimerDataGridView.Rows(counter - 1).Cells(1).Value = Timer_Channel_Names(counter - 1)
            Me.TimerDataGridView.Rows(counter - 1).Cells(0).Value = counter

            ' A stored on time of 65535 is displayed as "On". Any other value is hundredths, so
            ' 799 shows as 7.99 seconds.
            If EM2_Timer_Preset_On_Time(counter - 1) = 65535 Then
                Me.TimerDataGridView.Rows(counter - 1).Cells(2).Value = "On"
                'this will show Off if off .  a problem
            Else
                Me.TimerDataGridView.Rows(counter - 1).Cells(2).Value = EM2_Timer_Preset_On_Time(counter - 1) / 100
            End If
            Me.TimerDataGridView.Rows(counter - 1).Cells(3).Value = EM2_Timer_Preset_Off_Time(counter - 1) / 100

            ' When the flag is 1, the off time in column 3 is locked and greyed while the off
            ' channel in column 5 becomes editable. When the flag is 0 the reverse applies, so
            ' exactly one of the two cells can be edited.
            If EM2_Turn_Off_Mode_Array(counter - 1) = 1 Then
                Me.TimerDataGridView.Rows(counter - 1).Cells(4).Value = True
            Else
                Me.TimerDataGridView.Rows(counter - 1).Cells(4).Value = False
            End If

            Me.TimerDataGridView.Rows(counter - 1).Cells(5).Value = EM2_Timer_Off_Channel(counter - 1)

            If EM2_Turn_Off_Mode_Array(counter - 1) = 1 Then 'disable cell (or reeanable cell if by original column)
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).ReadOnly = True
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).Style.ForeColor = Drawing.Color.Gray

                Me.TimerDataGridView.Rows(counter - 1).Cells(5).ReadOnly = False
                Me.TimerDataGridView.Rows(counter - 1).Cells(5).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter - 1).Cells(5).Style.ForeColor = Drawing.Color.Black
            Else
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).ReadOnly = False
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).Style.ForeColor = Drawing.Color.Black

                Me.TimerDataGridView.Rows(counter - 1).Cells(5).ReadOnly = True
                Me.TimerDataGridView.Rows(counter - 1).Cells(5).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter - 1).Cells(5).Style.ForeColor = Drawing.Color.Gray
            End If


            '- - - - -
            If EM2_Timer_Channel_Mode(counter - 1) = 0 Then
                ' Modes 0, 1 and 2 map to TIMER, RPM and PSI. Column 7 is editable only for RPM
                ' and PSI. Any other mode value leaves column 6 empty and the lock state of column
                ' 7 unchanged.
                Me.TimerDataGridView.Rows(counter - 1).Cells(6).Value = "TIMER"
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).ReadOnly = True
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.ForeColor = Drawing.Color.Gray
            End If
            If EM2_Timer_Channel_Mode(counter - 1) = 1 Then
                Me.TimerDataGridView.Rows(counter - 1).Cells(6).Value = "RPM"
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).ReadOnly = False
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.ForeColor = Drawing.Color.Black
            End If
            If EM2_Timer_Channel_Mode(counter - 1) = 2 Then
                Me.TimerDataGridView.Rows(counter - 1).Cells(6).Value = "PSI"
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).ReadOnly = False
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter - 1).Cells(7).Style.ForeColor = Drawing.Color.Black
            End If
            ' The preset is shown whatever the mode, including when the cell is locked in TIMER
            ' mode.
            Me.TimerDataGridView.Rows(counter - 1).Cells(7).Value = EM2_Timer_Preset_RPM_Pressure(counter - 1)


        Next counter

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The regulator form is created only the first time and reused afterwards. This form is
        ' then hidden rather than closed, so it keeps its grid.
        If Regulator_Form Is Nothing Then 'Jumpstart before go to main menu
            Regulator_Form = New Air_Reg_Form
            Regulator_Form.Show()
        Else
            Regulator_Form.Show()
        End If
        Me.Hide()
    End Sub

    Private Sub Main_Menu_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Menu_Button.Click
        ' Only focuses the main form and hides this one. No data is saved or discarded here.
        Main_Form.Focus()
        Me.Hide()

    End Sub


    Public Sub TimerDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles TimerDataGridView.CellBeginEdit
        ' Records the cell's position and its old value before editing starts, so that
        ' Validate_Grid_Data can put the old value back if the new input is rejected.
        Save_Current_Cell_Data()

    End Sub


    Public Sub TimerDataGridView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TimerDataGridView.CellValueChanged
        ' Mono raises this event even when a cell is written with the value it already holds, so the
        ' cells that Validate_Grid_Data writes are not validated again while it runs.
        Static validating As Boolean
        If validating Then Exit Sub
        If TimerDataGridView.CurrentCell Is Nothing Then
            Exit Sub
        End If
        ' The position is refreshed from CurrentCell only when exactly one cell is selected. With
        ' a multi-cell selection, the position saved at begin-edit or by paste is kept.
        If Me.TimerDataGridView.SelectedCells.Count = 1 Then  'if user selects single cell, then value of cell refreshes current
            Current_Row = TimerDataGridView.CurrentCell.RowIndex
            Current_Column = TimerDataGridView.CurrentCell.ColumnIndex
        End If

        ' The Finally clears the flag even if validation throws. Without it, every later edit
        ' would skip validation.
        validating = True
        Try
            Validate_Grid_Data()
        Finally
            validating = False
        End Try

    End Sub

    Private Sub TimerDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TimerDataGridView.CellContentClick
        'this isues when use reset (or patch reset) eeprom data, command module flashes
        If Me.TimerDataGridView.CurrentCell.ColumnIndex = 4 Then 'user clicks boolean checkbox
            ' The handler flips the checkbox itself, based on the value before the click commits.
            ' False becomes True: the flag is set to 1, the off time is locked and the off channel
            ' is opened. True becomes False and does the reverse. It uses Current_Row from the
            ' last begin-edit or value change, not the clicked row from e. Exit Sub skips the
            ' Refresh below.
            If Me.TimerDataGridView.CurrentCell.Value = False Then ' disble off time cell, reenable off channel cell
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).ReadOnly = True
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).Style.ForeColor = Drawing.Color.Gray

                Me.TimerDataGridView.Rows(Current_Row).Cells(5).ReadOnly = False
                Me.TimerDataGridView.Rows(Current_Row).Cells(5).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(Current_Row).Cells(5).Style.ForeColor = Drawing.Color.Black
                Me.TimerDataGridView.CurrentCell.Value = True
                EM2_Turn_Off_Mode_Array(Current_Row) = 1
                Recalculate_Off_Mode()
                Exit Sub
            ElseIf Me.TimerDataGridView.CurrentCell.Value = True Then ' disble off channel cell, reenable off time cell
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).ReadOnly = False
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(Current_Row).Cells(3).Style.ForeColor = Drawing.Color.Black

                Me.TimerDataGridView.Rows(Current_Row).Cells(5).ReadOnly = True
                Me.TimerDataGridView.Rows(Current_Row).Cells(5).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(Current_Row).Cells(5).Style.ForeColor = Drawing.Color.Gray

                Me.TimerDataGridView.CurrentCell.Value = False
                EM2_Turn_Off_Mode_Array(Current_Row) = 0
                Recalculate_Off_Mode()
                Exit Sub
            End If
        End If
        ' Reached only for clicks outside column 4, or when the checkbox value is neither True nor
        ' False.
        Me.TimerDataGridView.Refresh()

    End Sub
    Private Sub TimerDataGridView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDataGridView.CurrentCellDirtyStateChanged

        ' For the mode column the edit is committed as soon as it becomes dirty. CellValueChanged,
        ' and therefore the mode validation, then fires when a new mode is picked rather than when
        ' the cell loses focus. The test uses the saved Current_Column, not CurrentCell.
        If Current_Column = 6 Then
            Me.TimerDataGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shown modally, so this form waits until the dialog closes.
        Dialog3.ShowDialog()


    End Sub

    Private Sub Timer_Rev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Timer_Rev.TextChanged
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, _
ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CopyToolStripMenuItem.Click
        ' Copied as text: Mono's clipboard serializes any other value put under the Text format.
        Clipboard.SetData(DataFormats.Text, CStr(TimerDataGridView.CurrentCell.Value))
    End Sub

    ''' <summary>
    ''' For each selected editable cell, the cell's position and old value are saved first, as
    ''' Save_Current_Cell_Data does. Then the clipboard text is written and validated for that cell,
    ''' so a rejected paste restores only that cell.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Dim counter As Integer
        For counter = 0 To (TimerDataGridView.SelectedCells.Count - 1)
            ' can't paste into off mode bars, nor into the other read-only cells
            If TimerDataGridView.SelectedCells(counter).ReadOnly Then Continue For
            Current_Cell_Data = TimerDataGridView.SelectedCells(counter).Value
            Current_Column = TimerDataGridView.SelectedCells(counter).ColumnIndex
            Current_Row = TimerDataGridView.SelectedCells(counter).RowIndex

            ' Numeric text is multiplied by 1 so that the cell gets a number rather than a string;
            ' for example "7.5" becomes 7.5. Non-numeric text such as "On" is written as it is and
            ' judged by Validate_Grid_Data.
            If IsNumeric(Clipboard.GetData(DataFormats.Text)) Then
                TimerDataGridView.SelectedCells(counter).Value = Clipboard.GetData(DataFormats.Text) * 1
            Else
                TimerDataGridView.SelectedCells(counter).Value = Clipboard.GetData(DataFormats.Text)

            End If
            '''''''''''
            Validate_Grid_Data()
        Next


    End Sub

    ''' <summary>
    ''' Validates the cell at Current_Row and Current_Column, not necessarily CurrentCell. Rejected
    ''' input is replaced by Current_Cell_Data. The cells written here are not validated again (see
    ''' TimerDataGridView_CellValueChanged).
    ''' </summary>
    Public Sub Validate_Grid_Data()
        ' Exits when there is no current cell, even though the cell that is checked comes from
        ' Current_Row and Current_Column.
        If TimerDataGridView.CurrentCell Is Nothing Then
            Exit Sub
        End If

        ' Names are stored without any check.
        If Current_Column = 1 Then
            Timer_Channel_Names(Current_Row) = Me.TimerDataGridView.Item(Current_Column, Current_Row).Value
        End If


        ' A numeric on time is accepted from 0 up to EM2_Max_Seconds - 0.01 and stored in
        ' hundredths. The cell is then rewritten from the stored value, so it shows what was kept
        ' after conversion; for example, 7.99 is stored as 799 and shown as 7.99. Besides numbers,
        ' only the four upper and lower case spellings of "on" are accepted, and they store 65535.
        ' Any other input restores the saved value.
        If Current_Column = 2 Then
            If IsNumeric(TimerDataGridView.Item(Current_Column, Current_Row).Value) Then
                If CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) < 0 Or CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) > (EM2_Max_Seconds - 0.01) Then
                    TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
                Else
                    EM2_Timer_Preset_On_Time(Current_Row) = (Me.TimerDataGridView.Item(Current_Column, Current_Row).Value * 100.0)
                    TimerDataGridView.Item(Current_Column, Current_Row).Value = EM2_Timer_Preset_On_Time(Current_Row) / 100
                End If
            ElseIf Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "on" Or TimerDataGridView.Item(Current_Column, Current_Row).Value = "On" _
            Or Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "ON" Or Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "oN" Then
                EM2_Timer_Preset_On_Time(Current_Row) = 65535
            Else : Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
            End If
        End If

        ' Non-numeric input in these columns is rejected here, before the CDbl calls below, which
        ' would fail on text.
        If Current_Column = 3 Or Current_Column = 5 Or Current_Column = 7 Then
            If Not IsNumeric(TimerDataGridView.Item(Current_Column, Current_Row).Value) Then
                Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
                Exit Sub
            End If
        End If

        ' Off time uses the same range and hundredths storage as on time, but has no "On" form.
        If Current_Column = 3 Then
            If CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) < 0 Or CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) > (EM2_Max_Seconds - 0.01) Then
                Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
            ElseIf Current_Column = 3 Then
                EM2_Timer_Preset_Off_Time(Current_Row) = (Me.TimerDataGridView.Item(Current_Column, Current_Row).Value * 100.0)
                TimerDataGridView.Item(Current_Column, Current_Row).Value = EM2_Timer_Preset_Off_Time(Current_Row) / 100
            End If
        End If

        If Current_Column = 4 Then
            EM2_Turn_Off_Mode_Array(Current_Row) = Me.TimerDataGridView.Item(Current_Column, Current_Row).Value
        End If


        ' The off channel must lie between 1 and EM2_Max_Timer_Channel inclusive. For example, 0
        ' is rejected and the old value is restored.
        If Current_Column = 5 Then
            If CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) < 1 Or CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) > EM2_Max_Timer_Channel Then
                Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
            Else : EM2_Timer_Off_Channel(Current_Row) = Me.TimerDataGridView.Item(Current_Column, Current_Row).Value
            End If
        End If

        ' The upper limit depends on the row's mode. Column 7 is locked in TIMER mode, so one of
        ' the two branches normally applies. Otherwise Max keeps whatever value it last held.
        If Current_Column = 7 Then 'RPM or PSI
            If TimerDataGridView.Rows(Current_Row).Cells(6).Value = "RPM" Then
                Max = EM2_Max_RPM
            ElseIf TimerDataGridView.Rows(Current_Row).Cells(6).Value = "PSI" Then
                Max = EM2_Max_PSI
            End If
            If CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) < 0 Or CDbl(TimerDataGridView.Item(Current_Column, Current_Row).Value) > Max Then
                Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = Current_Cell_Data
            Else : EM2_Timer_Preset_RPM_Pressure(Current_Row) = Me.TimerDataGridView.Item(Current_Column, Current_Row).Value
            End If
        End If


        ' Choosing TIMER locks column 7 and stores mode 0. Any other choice unlocks column 7, and
        ' only RPM or PSI changes the stored mode, to 1 or 2.
        If Current_Column = 6 Then 'timer column for timer data
            If Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "TIMER" Then
                Me.TimerDataGridView.Rows(Current_Row).Cells(7).ReadOnly = True
                Me.TimerDataGridView.Rows(Current_Row).Cells(7).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(Current_Row).Cells(7).Style.ForeColor = Drawing.Color.Gray
                EM2_Timer_Channel_Mode(Current_Row) = 0
            Else : Me.TimerDataGridView.Rows(Current_Row).Cells(7).ReadOnly = False
                Me.TimerDataGridView.Rows(Current_Row).Cells(7).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(Current_Row).Cells(7).Style.ForeColor = Drawing.Color.Black
                If Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "RPM" Then
                    EM2_Timer_Channel_Mode(Current_Row) = 1
                End If
                If Me.TimerDataGridView.Item(Current_Column, Current_Row).Value = "PSI" Then
                    EM2_Timer_Channel_Mode(Current_Row) = 2
                End If
            End If
        End If


    End Sub


    Public Sub Save_Current_Cell_Data()
        ' Called from CellBeginEdit, so CurrentCell is the cell about to be edited, and its value
        ' is the one that is restored when input is rejected.
        Current_Column = Me.TimerDataGridView.CurrentCell.ColumnIndex
        Current_Row = Me.TimerDataGridView.CurrentCell.RowIndex
        Current_Cell_Data = TimerDataGridView.Item(Current_Column, Current_Row).Value

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Defaults change only the on and off times. Both are set to 799 hundredths, which shows
        ' as 7.99 seconds. Off-mode flags, off channels, modes and presets are left as they are.
        If MsgBox("Are you sure you want to load defaults? This will overwrite your data.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim counter As Int16

            For counter = 1 To EM2_Timer_Channels
                EM2_Timer_Preset_On_Time(counter - 1) = 799
                EM2_Timer_Preset_Off_Time(counter - 1) = 799

                Me.TimerDataGridView.Rows(counter - 1).Cells(2).Value = EM2_Timer_Preset_On_Time(counter - 1) / 100
                Me.TimerDataGridView.Rows(counter - 1).Cells(3).Value = EM2_Timer_Preset_Off_Time(counter - 1) / 100
            Next
        End If


    End Sub
    '''''''''''''''''''''''''''''''''print data------------------------
    Private Sub CaptureScreen()
        ' Copies the screen area at the form's Location, at the form's size, into memoryImage,
        ' after disposing the previous capture. Anything drawn over the form on screen at that
        ' moment is captured with it.
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        CaptureScreen()
        ' Printing is set to portrait. The PrintPage handler draws the capture once, at the page's
        ' top-left corner.
        printDocument3.DefaultPageSettings.Landscape = False
        printDocument3.Print()



    End Sub
    'print method

    Private Sub printDocument3_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument3.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    '''''''''''''''''''''''''''''''''print data------------------------
    '''''''''''''''''''''''''''''''''Boost/Rev------------------------
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Created lazily and reused, like the regulator form, and this form is then hidden.
        If BoostRev_Form Is Nothing Then 'Jumpstart before go to main menu
            BoostRev_Form = New Boost_Rev_Form
            BoostRev_Form.Show()
        Else
            BoostRev_Form.Show()
        End If
        Me.Hide()
    End Sub
    '''''''''''
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The EM_ values are copied into the EM2_ arrays behind the grid, and DecToBin_EM runs
        ' before the loop that reads EM_Turn_Off_Mode_Array. Only the first EM2_Timer_Channels
        ' entries are copied.
        Open_EM_File()

        EM2_Turn_Off_Mode = EM_Turn_Off_Mode
        DecToBin_EM(EM_Turn_Off_Mode, 32)

        For counter = 0 To EM2_Timer_Channels - 1
            EM2_Timer_Preset_On_Time(counter) = EM_Timer_Preset_On_Time(counter)
            EM2_Timer_Preset_Off_Time(counter) = EM_Timer_Preset_Off_Time(counter)
            EM2_Timer_Preset_RPM_Pressure(counter) = EM_Timer_Preset_RPM_Pressure(counter) 'integer
            EM2_Timer_Off_Channel(counter) = EM_Timer_Off_Channel(counter)
            EM2_Timer_Channel_Mode(counter) = EM_Timer_Channel_Mode(counter)
            EM2_Turn_Off_Mode_Array(counter) = EM_Turn_Off_Mode_Array(counter)

            ' Columns 2 to 7 and the cell locks are refreshed here. Names keep their current grid
            ' contents. 65535 is shown as "On", as Timer_Form_Load shows it.
            If EM2_Timer_Preset_On_Time(counter) = 65535 Then
                Me.TimerDataGridView.Rows(counter).Cells(2).Value = "On"
            Else
                Me.TimerDataGridView.Rows(counter).Cells(2).Value = EM2_Timer_Preset_On_Time(counter) / 100
            End If
            Me.TimerDataGridView.Rows(counter).Cells(3).Value = EM2_Timer_Preset_Off_Time(counter) / 100

            If EM2_Turn_Off_Mode_Array(counter) = 1 Then
                Me.TimerDataGridView.Rows(counter).Cells(4).Value = True
            Else
                Me.TimerDataGridView.Rows(counter).Cells(4).Value = False
            End If

            Me.TimerDataGridView.Rows(counter).Cells(5).Value = EM2_Timer_Off_Channel(counter)
            If EM2_Turn_Off_Mode_Array(counter) = 1 Then 'disable cell (or reeanable cell if by original column)
                Me.TimerDataGridView.Rows(counter).Cells(3).ReadOnly = True
                Me.TimerDataGridView.Rows(counter).Cells(3).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter).Cells(3).Style.ForeColor = Drawing.Color.Gray

                Me.TimerDataGridView.Rows(counter).Cells(5).ReadOnly = False
                Me.TimerDataGridView.Rows(counter).Cells(5).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter).Cells(5).Style.ForeColor = Drawing.Color.Black
            Else
                Me.TimerDataGridView.Rows(counter).Cells(3).ReadOnly = False
                Me.TimerDataGridView.Rows(counter).Cells(3).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter).Cells(3).Style.ForeColor = Drawing.Color.Black

                Me.TimerDataGridView.Rows(counter).Cells(5).ReadOnly = True
                Me.TimerDataGridView.Rows(counter).Cells(5).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter).Cells(5).Style.ForeColor = Drawing.Color.Gray
            End If


            '- - - - -
            If EM2_Timer_Channel_Mode(counter) = 0 Then
                Me.TimerDataGridView.Rows(counter).Cells(6).Value = "TIMER"
                Me.TimerDataGridView.Rows(counter).Cells(7).ReadOnly = True
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.BackColor = Drawing.Color.LightGray
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.ForeColor = Drawing.Color.Gray
            End If
            If EM2_Timer_Channel_Mode(counter) = 1 Then
                Me.TimerDataGridView.Rows(counter).Cells(6).Value = "RPM"
                Me.TimerDataGridView.Rows(counter).Cells(7).ReadOnly = False
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.ForeColor = Drawing.Color.Black
            End If
            If EM2_Timer_Channel_Mode(counter) = 2 Then
                Me.TimerDataGridView.Rows(counter).Cells(6).Value = "PSI"
                Me.TimerDataGridView.Rows(counter).Cells(7).ReadOnly = False
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.BackColor = Nothing
                Me.TimerDataGridView.Rows(counter).Cells(7).Style.ForeColor = Drawing.Color.Black
            End If
            ' The preset is shown even in TIMER mode, when the cell is locked.
            Me.TimerDataGridView.Rows(counter).Cells(7).Value = EM2_Timer_Preset_RPM_Pressure(counter)
        Next
        ' Mono does not repaint a cell when its style changes.
        Me.TimerDataGridView.Invalidate()

    End Sub



End Class
