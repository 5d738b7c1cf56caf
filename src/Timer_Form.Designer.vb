<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Timer_Form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimerDataGridView = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Main_Menu_Button = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer_Rev = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UI_REV = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Off_Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Off_Channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Mode = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.RPM_PSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.TimerDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(251, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 42)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Timer Data"
        '
        'TimerDataGridView
        '
        Me.TimerDataGridView.AllowDrop = True
        Me.TimerDataGridView.AllowUserToAddRows = False
        Me.TimerDataGridView.AllowUserToDeleteRows = False
        Me.TimerDataGridView.AllowUserToResizeColumns = False
        Me.TimerDataGridView.AllowUserToResizeRows = False
        Me.TimerDataGridView.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.TimerDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TimerDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Channel, Me.Channel_Name, Me.Column1, Me.Off_Time, Me.Column2, Me.Off_Channel, Me.Channel_Mode, Me.RPM_PSI})
        Me.TimerDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TimerDataGridView.Location = New System.Drawing.Point(12, 51)
        Me.TimerDataGridView.Name = "TimerDataGridView"
        Me.TimerDataGridView.RowHeadersVisible = False
        Me.TimerDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TimerDataGridView.Size = New System.Drawing.Size(596, 591)
        Me.TimerDataGridView.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 52)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(111, 24)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(111, 24)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(645, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 35)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Air Regs"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Main_Menu_Button
        '
        Me.Main_Menu_Button.Location = New System.Drawing.Point(645, 51)
        Me.Main_Menu_Button.Margin = New System.Windows.Forms.Padding(50)
        Me.Main_Menu_Button.Name = "Main_Menu_Button"
        Me.Main_Menu_Button.Size = New System.Drawing.Size(70, 35)
        Me.Main_Menu_Button.TabIndex = 7
        Me.Main_Menu_Button.Text = "Main Menu"
        Me.Main_Menu_Button.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Location = New System.Drawing.Point(639, 202)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 38)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Instructions"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Timer_Rev
        '
        Me.Timer_Rev.Location = New System.Drawing.Point(665, 26)
        Me.Timer_Rev.Name = "Timer_Rev"
        Me.Timer_Rev.Size = New System.Drawing.Size(44, 20)
        Me.Timer_Rev.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(579, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 15)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Timer Version"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(579, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "UI Version"
        '
        'UI_REV
        '
        Me.UI_REV.Location = New System.Drawing.Point(665, 0)
        Me.UI_REV.Name = "UI_REV"
        Me.UI_REV.Size = New System.Drawing.Size(44, 20)
        Me.UI_REV.TabIndex = 26
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(645, 253)
        Me.Button3.Margin = New System.Windows.Forms.Padding(50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 39)
        Me.Button3.TabIndex = 34
        Me.Button3.Text = "Load Defaults"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.Location = New System.Drawing.Point(645, 604)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(71, 38)
        Me.Button6.TabIndex = 45
        Me.Button6.Text = "Print for B.M.E."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(645, 156)
        Me.Button7.Margin = New System.Windows.Forms.Padding(50)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 35)
        Me.Button7.TabIndex = 56
        Me.Button7.Text = "Boost/Rev"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button8.Location = New System.Drawing.Point(642, 309)
        Me.Button8.Margin = New System.Windows.Forms.Padding(50)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(73, 52)
        Me.Button8.TabIndex = 57
        Me.Button8.Text = "Load Old EM File"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Channel
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Channel.DefaultCellStyle = DataGridViewCellStyle1
        Me.Channel.HeaderText = "Channel"
        Me.Channel.Name = "Channel"
        Me.Channel.Width = 55
        '
        'Channel_Name
        '
        Me.Channel_Name.HeaderText = "Channel Name"
        Me.Channel_Name.Name = "Channel_Name"
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.CellTemplate = New Text_Cell()
        Me.Column1.HeaderText = "On Time"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 75
        '
        'Off_Time
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Off_Time.DefaultCellStyle = DataGridViewCellStyle3
        Me.Off_Time.CellTemplate = New Text_Cell()
        Me.Off_Time.HeaderText = "Off Time"
        Me.Off_Time.Name = "Off_Time"
        Me.Off_Time.Width = 75
        '
        'Column2
        '
        Me.Column2.HeaderText = "Off Channel Enable"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 58
        '
        'Off_Channel
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Off_Channel.DefaultCellStyle = DataGridViewCellStyle4
        Me.Off_Channel.CellTemplate = New Text_Cell()
        Me.Off_Channel.HeaderText = "Off Channel"
        Me.Off_Channel.Name = "Off_Channel"
        Me.Off_Channel.Width = 57
        '
        'Channel_Mode
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Channel_Mode.DefaultCellStyle = DataGridViewCellStyle5
        Me.Channel_Mode.HeaderText = "Channel Mode"
        Me.Channel_Mode.Name = "Channel_Mode"
        '
        'RPM_PSI
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.RPM_PSI.DefaultCellStyle = DataGridViewCellStyle6
        Me.RPM_PSI.CellTemplate = New Text_Cell()
        Me.RPM_PSI.HeaderText = "RPM/PSI"
        Me.RPM_PSI.Name = "RPM_PSI"
        Me.RPM_PSI.Width = 70
        '
        'Timer_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 654)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UI_REV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Timer_Rev)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Main_Menu_Button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TimerDataGridView)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Timer_Form"
        Me.Text = "Cydaza Command Module Data Editor"
        CType(Me.TimerDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TimerDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Main_Menu_Button As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer_Rev As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UI_REV As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Off_Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Off_Channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Mode As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents RPM_PSI As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
