' Shows the stored settings of each enabled module board in a grid and labels every value with a
' name and description read from a text file in the user's documents folder. Loading the form
' fills the module list from bit flags. Picking a module calls Update_Table, which clears the grid
' and adds one row per setting, calling Get_Name and Get_Description for each row. Both lookups
' share Description_Error, so after the first failure the rest of that table's lookups return
' empty text without reopening the file or showing more messages. The form can also be printed as
' a screenshot, and its two number boxes mirror each other.
Imports System.Drawing.Printing
Public Class CM_Settings
    ''' <summary>
    ''' The index of each entry is the board number. Update_Table passes it to the lookups, which
    ''' search the description file for a "{Board n}" header, and CM_Settings_Load uses the same
    ''' index when it adds names to the list.
    ''' </summary>
    Public boards As String() = {"24 Ch. Timer", "Air Regulator 1", "Low Clutch Regulator", "Air Regulator 3", "Clutch Regulator", "Auto Shifter", "Safety Box", ""}
    ''' <summary>
    ''' Set by either lookup when the description file is missing, unreadable or lacks the wanted
    ''' entry. It is cleared only at the start of Update_Table, so one failing table shows one
    ''' message box rather than one per row.
    ''' </summary>
    Public Description_Error As Boolean = False
    ''' <summary>
    ''' Read line by line, from the top, on every call to Get_Name and Get_Description; Personal
    ''' resolves to the user's documents folder.
    ''' </summary>
    Public sourceFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Cydaza Files\CM_Settings_Descriptions.ini"
    Public backupFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Cydaza Files\backup.ini"

    Private Sub CM_Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each bit of EM2_UI_Settings(1) enables one board: &H1, &H2, &H4, &H8, &H10 and &H40 map
        ' to boards 0, 1, 2, 3, 4 and 6. For example, &H13 lists the timer, Air Regulator 1 and
        ' Clutch Regulator. A nonzero And result counts as True, so the checks with and without ">
        ' 0" behave alike.
        If (EM2_UI_Settings(1) And &H1) Then
            ModuleList.Items.Add(boards(0))
        End If
        If (EM2_UI_Settings(1) And &H2) Then
            ModuleList.Items.Add(boards(1))
        End If
        If (EM2_UI_Settings(1) And &H4) Then
            ModuleList.Items.Add(boards(2))
        End If
        If (EM2_UI_Settings(1) And &H8) > 0 Then
            ModuleList.Items.Add(boards(3))
        End If
        If (EM2_UI_Settings(1) And &H10) > 0 Then
            ModuleList.Items.Add(boards(4))
        End If
        If (EM2_UI_Settings(1) And &H40) > 0 Then
            ModuleList.Items.Add(boards(6))
        End If
    End Sub

    Private Sub DecBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecBox.ValueChanged
        ' The guard stops the two handlers from setting each other forever: once both boxes hold
        ' the same value, the echoed ValueChanged changes nothing.
        If HexBox.Value <> DecBox.Value Then HexBox.Value = DecBox.Value
    End Sub

    Private Sub HexBox_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HexBox.ValueChanged
        If HexBox.Value <> DecBox.Value Then DecBox.Value = HexBox.Value
    End Sub

    Public Sub Update_Table()
        ' Clearing the flag here gives the lookups one fresh try on each rebuild of the table.
        Description_Error = False
        ' Branches compare the list's text, not its index, because the list holds only enabled
        ' boards and so its indexes do not line up with boards.
        If ModuleList.Text = boards(0) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For Each [set] In EM2_Timer_Settings
                Dim setting As String = [set]
                ' Columns are row number, raw value, the value in hex, name and description.
                ' Element 23 holds the firmware version times 100, so a stored 123 looks up "[fw
                ' 1.23]", and every row uses the same version.
                ChannelDataGrid.Rows.Add(count, setting, String.Format("{0:X}", CInt(setting)), Get_Name(0, EM2_Timer_Settings(23) / 100.0, count), Get_Description(0, CStr(EM2_Timer_Settings(23) / 100.0), count))
                count += 1
            Next
        End If
        If ModuleList.Text = boards(1) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For i = 0 To 23
                ' Air Regulator 1 through Clutch Regulator read rows 0 to 3 of EM2_AR_Settings,
                ' one less than their board number, and always show 24 settings.
                ChannelDataGrid.Rows.Add(count, EM2_AR_Settings(0, i), String.Format("{0:X}", EM2_AR_Settings(0, i)), Get_Name(1, EM2_AR_Settings(0, 23) / 100.0, count), Get_Description(1, CStr(EM2_AR_Settings(0, 23) / 100.0), count))
                count += 1
            Next
        End If
        If ModuleList.Text = boards(2) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For i = 0 To 23
                ChannelDataGrid.Rows.Add(count, EM2_AR_Settings(1, i), String.Format("{0:X}", EM2_AR_Settings(1, i)), Get_Name(2, EM2_AR_Settings(1, 23) / 100.0, count), Get_Description(2, CStr(EM2_AR_Settings(1, 23) / 100.0), count))
                count += 1
            Next
        End If
        If ModuleList.Text = boards(3) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For i = 0 To 23
                ChannelDataGrid.Rows.Add(count, EM2_AR_Settings(2, i), String.Format("{0:X}", EM2_AR_Settings(2, i)), Get_Name(3, EM2_AR_Settings(2, 23) / 100.0, count), Get_Description(3, CStr(EM2_AR_Settings(2, 23) / 100.0), count))
                count += 1
            Next
        End If
        If ModuleList.Text = boards(4) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For i = 0 To 23
                ChannelDataGrid.Rows.Add(count, EM2_AR_Settings(3, i), String.Format("{0:X}", EM2_AR_Settings(3, i)), Get_Name(4, EM2_AR_Settings(3, 23) / 100.0, count), Get_Description(4, CStr(EM2_AR_Settings(3, 23) / 100.0), count))
                count += 1
            Next
        End If
        If ModuleList.Text = boards(6) Then
            ChannelDataGrid.Rows.Clear()
            Dim count As Integer = 1
            For Each [set] In EM2_AS_Settings
                ' The Safety Box reads EM2_AS_Settings and looks up board number 6.
                ChannelDataGrid.Rows.Add(count, [set], String.Format("{0:X}", [set]), Get_Name(6, EM2_AS_Settings(23) / 100.0, count), Get_Description(6, CStr(EM2_AS_Settings(23) / 100.0), count))
                count += 1
            Next
        End If
    End Sub

    Private Sub ModuleList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModuleList.SelectedIndexChanged
        Update_Table()
    End Sub

    ''' <summary>
    ''' Scans the file from the top on every call. The "{Board n}" header sets boardFlag, a later
    ''' "[fw x]" header sets fwFlag, and from then on each line adds one to settingCount after it is
    ''' checked. So setting 1 is the line just after the firmware header, and setting 24 is 24 lines
    ''' below it. The name is the text between "~" and ";", so "3~Pressure; Main line" gives
    ''' "Pressure".
    ''' </summary>
    Public Function Get_Name(board As Integer, fw As Double, setting As Integer)
        If Description_Error Then Return ""
        Dim boardName As String = "{Board " & board.ToString & "}"
        Dim fwName As String

        Dim boardFlag As Boolean = False
        Dim fwFlag As Boolean = False

        Dim settingCount As Integer = 0

        If System.IO.File.Exists(sourceFile) Then
            Try
                '' use a using statement because those automatically close and release the file
                fileStream = System.IO.File.Open(sourceFile, System.IO.FileMode.Open)
                Using objReader As New System.IO.StreamReader(fileStream) ' StreamReader(FileStream) reads from a stream that is already open
                    strInstring = objReader.ReadLine()
                    Do Until strInstring Is Nothing ' checks to see if the line is a null string, meaning that the end of the document has been reached
                        If strInstring.IndexOf(boardName) <> -1 Then
                            boardFlag = True
                        End If
                        fwName = "[fw " & fw.ToString & "]"
                        If strInstring.IndexOf(fwName) <> -1 And boardFlag Then
                            fwFlag = True
                        End If
                        ' Because settingCount starts at 0 and only grows after the firmware
                        ' header, a request for setting 0 would match the file's first line;
                        ' Update_Table always starts at 1.
                        If settingCount = setting Then
                            If strInstring.IndexOf(";") = -1 Then
                                Return "Unused"
                            End If
                            ' When a line has no "~", IndexOf gives -1 and the name starts at the
                            ' first character.
                            Return strInstring.Substring(strInstring.IndexOf("~") + 1, strInstring.IndexOf(";") - strInstring.IndexOf("~") - 1)
                        End If
                        If fwFlag Then settingCount += 1
                        strInstring = objReader.ReadLine() ' reads the next line and loops back to check if it is a null string
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString)
                Description_Error = True
                Return ""
            End Try
        Else
            MsgBox("Could not find " & sourceFile & ": Click the update button in the top left corner to download the file.")
            Description_Error = True
            Return ""
        End If
        ' Reached only when the file ends before the wanted setting line. A board header without a
        ' matching firmware header gets the version message, and every other case gets the general
        ' one.
        If boardFlag And Not fwFlag Then
            MsgBox("Could not find descriptions for your version. Please click the update button to download a new description file.")
        Else
            MsgBox("Unknown error while fetching descriptions!")
        End If
        Description_Error = True
        Return ""
    End Function

    ''' <summary>
    ''' Same scan as Get_Name, except that the version arrives already as text and the description
    ''' is the part after the "; " separator.
    ''' </summary>
    Public Function Get_Description(board As Integer, fw As String, setting As Integer)
        If Description_Error Then Return ""
        Dim boardName As String = "{Board " & board.ToString & "}"
        Dim fwName As String
        Dim boardFoundLine As Integer

        Dim boardFlag As Boolean = False
        Dim fwFlag As Boolean = False

        Dim settingCount As Integer = 0
        ' lineCount is the zero-based index of the line being checked, and boardFoundLine is that
        ' of the last matching board header.
        Dim lineCount As Integer = 0
        boardFoundLine = 0
        If System.IO.File.Exists(sourceFile) Then
            Try
                '' use a using statement because those automatically close and release the file
                fileStream = System.IO.File.Open(sourceFile, System.IO.FileMode.Open)
                Using objReader As New System.IO.StreamReader(fileStream) ' StreamReader(FileStream) reads from a stream that is already open
                    strInstring = objReader.ReadLine()
                    Do Until strInstring Is Nothing ' checks to see if the line is a null string, meaning that the end of the document has been reached
                        If strInstring.IndexOf(boardName) <> -1 Then
                            boardFlag = True
                            boardFoundLine = lineCount
                        End If
                        fwName = "[fw " & fw.ToString & "]"
                        ' As in Get_Name, the fw header counts only once the board is found, and
                        ' only on the line directly after the board header.
                        If strInstring.IndexOf(fwName) <> -1 And boardFlag And lineCount = boardFoundLine + 1 Then
                            fwFlag = True
                        End If
                        If settingCount = setting Then
                            If strInstring.IndexOf(";") = -1 Then
                                Return "Unused"
                            End If
                            ' The two extra characters skip the "; " so "~Pressure; Main line"
                            ' gives "Main line". A line that ends right at ";" gives "".
                            Return Mid(strInstring, strInstring.IndexOf(";") + 3)
                        End If
                        ' Counting waits for both flags, so on the same file, setting numbers
                        ' match Get_Name's when the firmware header directly follows the board
                        ' header.
                        If fwFlag And boardFlag Then settingCount += 1
                        strInstring = objReader.ReadLine() ' reads the next line and loops back to check if it is a null string
                        lineCount += 1
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.ToString)
                Description_Error = True
                Return ""
            End Try
        Else
            MsgBox("Could not find " & sourceFile & ": Click the update button in the top left corner to download the file.")
            Description_Error = True
            Return ""
        End If
        If boardFlag And Not fwFlag Then
            MsgBox("Could not find descriptions for your version. Please click the update button to download a new description file.")
        Else
            MsgBox("Unknown error while fetching descriptions!")
        End If
        Description_Error = True
        Return ""
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows fixed instructions for changing settings on the command module itself; nothing on
        ' the form changes.
        MsgBox("Power On Command module" & vbNewLine & vbNewLine & "Press the Home button 17 times" & vbNewLine & vbNewLine & "Display(shows)" & vbNewLine & """UI Settings""" & vbNewLine & """Ch.1               00""" & vbNewLine & vbNewLine & "Left Arrows change module" & vbNewLine & vbNewLine & "Right Arrows change channel" & vbNewLine & vbNewLine & "F3 to enter edit mode" & vbNewLine & vbNewLine & "Use right up/down arrows to change the valve" & vbNewLine & vbNewLine & "Press Enter to Save." & vbNewLine & vbNewLine & "Power(Off)" & vbNewLine & vbNewLine & "Power On" & vbNewLine & "Try it." & vbNewLine)
    End Sub

    ''' <summary>
    ''' Copies the screen area under the form, at the form's position and size, into memoryImage.
    ''' Any earlier capture is disposed first, so repeated prints don't keep old bitmaps. Whatever
    ''' covers the form on screen is copied too.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' The capture must come before Print, because the PrintPage handler only draws the stored
        ' bitmap.
        Call CaptureScreen()
        printDocument2.DefaultPageSettings.Landscape = True
        printDocument2.Print()
    End Sub

    Private Sub printDocument2_PrintPage(ByVal sender As System.Object, ByVal e As Printing.PrintPageEventArgs) Handles printDocument2.PrintPage
        ' Draws the capture at the page's top-left corner at its own size and leaves HasMorePages
        ' False, so one page is printed.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clause on printDocument2_PrintPage wire up the page event.
    ''' </summary>
    Dim WithEvents printDocument2 As New PrintDocument

    Private Sub Main_Menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Main_Menu.Click
        Main_Form.Focus()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DownloadDialog.Show()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
End Class
