<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graph_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graph_Settings))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.SaveButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ar4_max_psi_setting = New System.Windows.Forms.NumericUpDown
        Me.ar3_max_psi_setting = New System.Windows.Forms.NumericUpDown
        Me.ar2_max_psi_setting = New System.Windows.Forms.NumericUpDown
        Me.ar1_max_psi_setting = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ar4_max_psi_setting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ar3_max_psi_setting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ar2_max_psi_setting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ar1_max_psi_setting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(139, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(154, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(78, 178)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown1.TabIndex = 5
        Me.NumericUpDown1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(160, 178)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown2.TabIndex = 6
        Me.NumericUpDown2.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(244, 178)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown3.TabIndex = 7
        Me.NumericUpDown3.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(325, 178)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown4.TabIndex = 8
        Me.NumericUpDown4.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(204, 334)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(84, 33)
        Me.SaveButton.TabIndex = 9
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(100, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Regulator Max Time Scale in Seconds"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(90, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "AR1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(172, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "AR2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(254, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "AR3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(335, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "AR4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(61, 299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(390, 32)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Press save button to save regulator time scale settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ar4_max_psi_setting
        '
        Me.ar4_max_psi_setting.Location = New System.Drawing.Point(325, 267)
        Me.ar4_max_psi_setting.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ar4_max_psi_setting.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ar4_max_psi_setting.Name = "ar4_max_psi_setting"
        Me.ar4_max_psi_setting.Size = New System.Drawing.Size(59, 20)
        Me.ar4_max_psi_setting.TabIndex = 20
        Me.ar4_max_psi_setting.Value = New Decimal(New Integer() {700, 0, 0, 0})
        '
        'ar3_max_psi_setting
        '
        Me.ar3_max_psi_setting.Location = New System.Drawing.Point(244, 267)
        Me.ar3_max_psi_setting.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ar3_max_psi_setting.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ar3_max_psi_setting.Name = "ar3_max_psi_setting"
        Me.ar3_max_psi_setting.Size = New System.Drawing.Size(59, 20)
        Me.ar3_max_psi_setting.TabIndex = 19
        Me.ar3_max_psi_setting.Value = New Decimal(New Integer() {700, 0, 0, 0})
        '
        'ar2_max_psi_setting
        '
        Me.ar2_max_psi_setting.Location = New System.Drawing.Point(160, 267)
        Me.ar2_max_psi_setting.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ar2_max_psi_setting.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ar2_max_psi_setting.Name = "ar2_max_psi_setting"
        Me.ar2_max_psi_setting.Size = New System.Drawing.Size(59, 20)
        Me.ar2_max_psi_setting.TabIndex = 18
        Me.ar2_max_psi_setting.Value = New Decimal(New Integer() {700, 0, 0, 0})
        '
        'ar1_max_psi_setting
        '
        Me.ar1_max_psi_setting.Location = New System.Drawing.Point(78, 267)
        Me.ar1_max_psi_setting.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.ar1_max_psi_setting.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ar1_max_psi_setting.Name = "ar1_max_psi_setting"
        Me.ar1_max_psi_setting.Size = New System.Drawing.Size(59, 20)
        Me.ar1_max_psi_setting.TabIndex = 17
        Me.ar1_max_psi_setting.Value = New Decimal(New Integer() {250, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(147, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 16)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Regulator Max Psi Scale"
        '
        'Graph_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(493, 374)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ar4_max_psi_setting)
        Me.Controls.Add(Me.ar3_max_psi_setting)
        Me.Controls.Add(Me.ar2_max_psi_setting)
        Me.Controls.Add(Me.ar1_max_psi_setting)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.NumericUpDown4)
        Me.Controls.Add(Me.NumericUpDown3)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Graph_Settings"
        Me.Text = "Graph Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ar4_max_psi_setting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ar3_max_psi_setting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ar2_max_psi_setting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ar1_max_psi_setting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ar4_max_psi_setting As System.Windows.Forms.NumericUpDown
    Friend WithEvents ar3_max_psi_setting As System.Windows.Forms.NumericUpDown
    Friend WithEvents ar2_max_psi_setting As System.Windows.Forms.NumericUpDown
    Friend WithEvents ar1_max_psi_setting As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
