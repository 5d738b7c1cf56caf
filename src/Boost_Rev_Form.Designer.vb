<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Boost_Rev_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Boost_Rev_Form))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.zg2 = New ZedGraph.ZedGraphControl()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Boost_Rate_On_Time_Box = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Boost_Rate_Off_Time_Box = New System.Windows.Forms.NumericUpDown()
        Me.Boost_Rate_Box = New System.Windows.Forms.NumericUpDown()
        Me.Boost_Rate_Label = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Regulator_Rev = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BoostRevDataGridView = New System.Windows.Forms.DataGridView()
        Me.Channel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Time = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Main_Menu_Button = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Boost_Rate_On_Time_Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Boost_Rate_Off_Time_Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Boost_Rate_Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoostRevDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'zg2
        '
        Me.zg2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zg2.AutoScroll = True
        Me.zg2.AutoSize = True
        Me.zg2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.zg2.IsEnableHEdit = True
        Me.zg2.IsEnableVEdit = True
        Me.zg2.IsEnableVPan = False
        Me.zg2.IsShowPointValues = True
        Me.zg2.Location = New System.Drawing.Point(6, 5)
        Me.zg2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 100)
        Me.zg2.MaximumSize = New System.Drawing.Size(200, 100)
        Me.zg2.MinimumSize = New System.Drawing.Size(975, 450)
        Me.zg2.Name = "zg2"
        Me.zg2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 50)
        Me.zg2.PanButtons = System.Windows.Forms.MouseButtons.None
        Me.zg2.PanButtons2 = System.Windows.Forms.MouseButtons.XButton1
        Me.zg2.PanModifierKeys = System.Windows.Forms.Keys.None
        Me.zg2.PointDateFormat = ""
        Me.zg2.PointValueFormat = "f"
        Me.zg2.ScrollGrace = 0.0R
        Me.zg2.ScrollMaxX = 0.0R
        Me.zg2.ScrollMaxY = 0.0R
        Me.zg2.ScrollMaxY2 = 0.0R
        Me.zg2.ScrollMinX = 0.0R
        Me.zg2.ScrollMinY = 0.0R
        Me.zg2.ScrollMinY2 = 0.0R
        Me.zg2.Size = New System.Drawing.Size(975, 450)
        Me.zg2.TabIndex = 2
        Me.zg2.ZoomButtons = System.Windows.Forms.MouseButtons.None
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1014, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(154, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Boost_Rate_On_Time_Box
        '
        Me.Boost_Rate_On_Time_Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Boost_Rate_On_Time_Box.DecimalPlaces = 2
        Me.Boost_Rate_On_Time_Box.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Boost_Rate_On_Time_Box.Location = New System.Drawing.Point(660, 499)
        Me.Boost_Rate_On_Time_Box.Maximum = New Decimal(New Integer() {799, 0, 0, 131072})
        Me.Boost_Rate_On_Time_Box.Name = "Boost_Rate_On_Time_Box"
        Me.Boost_Rate_On_Time_Box.Size = New System.Drawing.Size(49, 20)
        Me.Boost_Rate_On_Time_Box.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(477, 503)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 16)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Boost Rev Rate On Time"
        '
        'Boost_Rate_Off_Time_Box
        '
        Me.Boost_Rate_Off_Time_Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Boost_Rate_Off_Time_Box.DecimalPlaces = 2
        Me.Boost_Rate_Off_Time_Box.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Boost_Rate_Off_Time_Box.Location = New System.Drawing.Point(660, 524)
        Me.Boost_Rate_Off_Time_Box.Maximum = New Decimal(New Integer() {799, 0, 0, 131072})
        Me.Boost_Rate_Off_Time_Box.Name = "Boost_Rate_Off_Time_Box"
        Me.Boost_Rate_Off_Time_Box.Size = New System.Drawing.Size(49, 20)
        Me.Boost_Rate_Off_Time_Box.TabIndex = 8
        '
        'Boost_Rate_Box
        '
        Me.Boost_Rate_Box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Boost_Rate_Box.DecimalPlaces = 3
        Me.Boost_Rate_Box.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.Boost_Rate_Box.Location = New System.Drawing.Point(660, 550)
        Me.Boost_Rate_Box.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Boost_Rate_Box.Name = "Boost_Rate_Box"
        Me.Boost_Rate_Box.Size = New System.Drawing.Size(49, 20)
        Me.Boost_Rate_Box.TabIndex = 9
        '
        'Boost_Rate_Label
        '
        Me.Boost_Rate_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Boost_Rate_Label.AutoSize = True
        Me.Boost_Rate_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Boost_Rate_Label.Location = New System.Drawing.Point(476, 551)
        Me.Boost_Rate_Label.Name = "Boost_Rate_Label"
        Me.Boost_Rate_Label.Size = New System.Drawing.Size(176, 16)
        Me.Boost_Rate_Label.TabIndex = 56
        Me.Boost_Rate_Label.Text = "Boost Rev Rate / 0x Sec"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(477, 528)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(179, 16)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Boost Rev Rate Off Time"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 529)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "Regulator  Version"
        '
        'Regulator_Rev
        '
        Me.Regulator_Rev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Regulator_Rev.Location = New System.Drawing.Point(121, 527)
        Me.Regulator_Rev.Name = "Regulator_Rev"
        Me.Regulator_Rev.Size = New System.Drawing.Size(49, 20)
        Me.Regulator_Rev.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 550)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(301, 16)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Hold Shift and Left Click to Edit The Graph."
        '
        'BoostRevDataGridView
        '
        Me.BoostRevDataGridView.AllowUserToAddRows = False
        Me.BoostRevDataGridView.AllowUserToDeleteRows = False
        Me.BoostRevDataGridView.AllowUserToResizeColumns = False
        Me.BoostRevDataGridView.AllowUserToResizeRows = False
        Me.BoostRevDataGridView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoostRevDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BoostRevDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Channel, Me.Time, Me.PSI})
        Me.BoostRevDataGridView.Location = New System.Drawing.Point(998, 121)
        Me.BoostRevDataGridView.Name = "BoostRevDataGridView"
        Me.BoostRevDataGridView.RowHeadersVisible = False
        Me.BoostRevDataGridView.ShowEditingIcon = False
        Me.BoostRevDataGridView.Size = New System.Drawing.Size(187, 188)
        Me.BoostRevDataGridView.TabIndex = 64
        '
        'Channel
        '
        Me.Channel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Channel.DefaultCellStyle = DataGridViewCellStyle9
        Me.Channel.HeaderText = "Channel"
        Me.Channel.MinimumWidth = 50
        Me.Channel.Name = "Channel"
        Me.Channel.Width = 75
        '
        'Time
        '
        Me.Time.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Time.DefaultCellStyle = DataGridViewCellStyle10
        Me.Time.CellTemplate = New Text_Cell()
        Me.Time.HeaderText = "Time"
        Me.Time.Name = "Time"
        Me.Time.Width = 52
        '
        'PSI
        '
        Me.PSI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PSI.DefaultCellStyle = DataGridViewCellStyle11
        Me.PSI.CellTemplate = New Text_Cell()
        Me.PSI.HeaderText = "P.S.I."
        Me.PSI.Name = "PSI"
        Me.PSI.Width = 55
        '
        'Main_Menu_Button
        '
        Me.Main_Menu_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Main_Menu_Button.Location = New System.Drawing.Point(11, 474)
        Me.Main_Menu_Button.Margin = New System.Windows.Forms.Padding(50)
        Me.Main_Menu_Button.Name = "Main_Menu_Button"
        Me.Main_Menu_Button.Size = New System.Drawing.Size(72, 35)
        Me.Main_Menu_Button.TabIndex = 66
        Me.Main_Menu_Button.Text = "Main Menu"
        Me.Main_Menu_Button.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(98, 475)
        Me.Button1.Margin = New System.Windows.Forms.Padding(50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 35)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "Timer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(183, 474)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 35)
        Me.Button2.TabIndex = 67
        Me.Button2.Text = "Air Regs"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Boost_Rev_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1197, 575)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Main_Menu_Button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BoostRevDataGridView)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Regulator_Rev)
        Me.Controls.Add(Me.Boost_Rate_On_Time_Box)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Boost_Rate_Off_Time_Box)
        Me.Controls.Add(Me.Boost_Rate_Box)
        Me.Controls.Add(Me.Boost_Rate_Label)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.zg2)
        Me.Name = "Boost_Rev_Form"
        Me.Text = "61"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Boost_Rate_On_Time_Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Boost_Rate_Off_Time_Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Boost_Rate_Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoostRevDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents zg2 As ZedGraph.ZedGraphControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Boost_Rate_On_Time_Box As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Boost_Rate_Off_Time_Box As System.Windows.Forms.NumericUpDown
    Friend WithEvents Boost_Rate_Box As System.Windows.Forms.NumericUpDown
    Friend WithEvents Boost_Rate_Label As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Regulator_Rev As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BoostRevDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Channel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Main_Menu_Button As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
