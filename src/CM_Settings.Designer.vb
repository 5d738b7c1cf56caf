<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CM_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CM_Settings))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ChannelDataGrid = New System.Windows.Forms.DataGridView()
        Me.ChannelNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DecVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Main_Menu = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ModuleList = New System.Windows.Forms.ComboBox()
        Me.DecBox = New System.Windows.Forms.NumericUpDown()
        Me.HexBox = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChannelDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DecBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HexBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(245, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(165, 97)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'ChannelDataGrid
        '
        Me.ChannelDataGrid.AllowUserToAddRows = False
        Me.ChannelDataGrid.AllowUserToDeleteRows = False
        Me.ChannelDataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ChannelDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.ChannelDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChannelDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChannelNum, Me.DecVal, Me.HexVal, Me.NameCol, Me.DescriptionCol})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ChannelDataGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.ChannelDataGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChannelDataGrid.Location = New System.Drawing.Point(0, 0)
        Me.ChannelDataGrid.Name = "ChannelDataGrid"
        Me.ChannelDataGrid.ReadOnly = True
        Me.ChannelDataGrid.Size = New System.Drawing.Size(827, 378)
        Me.ChannelDataGrid.TabIndex = 1
        '
        'ChannelNum
        '
        Me.ChannelNum.FillWeight = 9.0!
        Me.ChannelNum.HeaderText = "Channel"
        Me.ChannelNum.Name = "ChannelNum"
        Me.ChannelNum.ReadOnly = True
        '
        'DecVal
        '
        Me.DecVal.FillWeight = 9.0!
        Me.DecVal.HeaderText = "Decimal Value"
        Me.DecVal.Name = "DecVal"
        Me.DecVal.ReadOnly = True
        '
        'HexVal
        '
        Me.HexVal.FillWeight = 7.0!
        Me.HexVal.HeaderText = "Hex Value"
        Me.HexVal.Name = "HexVal"
        Me.HexVal.ReadOnly = True
        '
        'NameCol
        '
        Me.NameCol.FillWeight = 14.0!
        Me.NameCol.HeaderText = "Name"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.ReadOnly = True
        '
        'DescriptionCol
        '
        Me.DescriptionCol.HeaderText = "Description"
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Main_Menu)
        Me.Panel2.Controls.Add(Me.PrintButton)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(655, 116)
        Me.Panel2.TabIndex = 17
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 53)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 35)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "Update Descriptions"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Main_Menu
        '
        Me.Main_Menu.Location = New System.Drawing.Point(12, 12)
        Me.Main_Menu.Name = "Main_Menu"
        Me.Main_Menu.Size = New System.Drawing.Size(75, 23)
        Me.Main_Menu.TabIndex = 18
        Me.Main_Menu.Text = "Main Menu"
        Me.Main_Menu.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PrintButton.Location = New System.Drawing.Point(504, 73)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(75, 23)
        Me.PrintButton.TabIndex = 17
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.Location = New System.Drawing.Point(490, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(106, 47)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "How to Change Settings on The Command Module"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Modules"
        '
        'ModuleList
        '
        Me.ModuleList.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ModuleList.FormattingEnabled = True
        Me.ModuleList.Location = New System.Drawing.Point(6, 79)
        Me.ModuleList.Name = "ModuleList"
        Me.ModuleList.Size = New System.Drawing.Size(148, 21)
        Me.ModuleList.TabIndex = 22
        Me.ModuleList.Text = "Select Module"
        '
        'DecBox
        '
        Me.DecBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.DecBox.Location = New System.Drawing.Point(6, 25)
        Me.DecBox.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.DecBox.Name = "DecBox"
        Me.DecBox.Size = New System.Drawing.Size(50, 20)
        Me.DecBox.TabIndex = 21
        '
        'HexBox
        '
        Me.HexBox.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.HexBox.Hexadecimal = True
        Me.HexBox.Location = New System.Drawing.Point(107, 25)
        Me.HexBox.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.HexBox.Name = "HexBox"
        Me.HexBox.Size = New System.Drawing.Size(46, 20)
        Me.HexBox.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(115, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Hex"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Dec"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChannelDataGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(827, 501)
        Me.SplitContainer1.SplitterDistance = 119
        Me.SplitContainer1.TabIndex = 19
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.ModuleList)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.DecBox)
        Me.Panel3.Controls.Add(Me.HexBox)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(661, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(166, 119)
        Me.Panel3.TabIndex = 18
        '
        'CM_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(827, 501)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "CM_Settings"
        Me.Text = "CM Settings"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChannelDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DecBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HexBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ChannelDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HexBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents DecBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModuleList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ChannelNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HexVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents Main_Menu As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
