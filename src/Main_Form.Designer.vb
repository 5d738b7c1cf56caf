<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Form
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
        Me.Open_Button = New System.Windows.Forms.Button()
        Me.Save_Button = New System.Windows.Forms.Button()
        Me.Timer_Button = New System.Windows.Forms.Button()
        Me.Air_Regs_Button = New System.Windows.Forms.Button()
        Me.Boost_Rev_Button = New System.Windows.Forms.Button()
        Me.CM_Settings_Button = New System.Windows.Forms.Button()
        Me.Graph_Settings_Button = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'Open_Button
        '
        Me.Open_Button.Location = New System.Drawing.Point(12, 12)
        Me.Open_Button.Name = "Open_Button"
        Me.Open_Button.Size = New System.Drawing.Size(100, 35)
        Me.Open_Button.TabIndex = 0
        Me.Open_Button.Text = "Open File"
        Me.Open_Button.UseVisualStyleBackColor = True
        '
        'Save_Button
        '
        Me.Save_Button.Enabled = False
        Me.Save_Button.Location = New System.Drawing.Point(118, 12)
        Me.Save_Button.Name = "Save_Button"
        Me.Save_Button.Size = New System.Drawing.Size(100, 35)
        Me.Save_Button.TabIndex = 1
        Me.Save_Button.Text = "Save File"
        Me.Save_Button.UseVisualStyleBackColor = True
        '
        'Timer_Button
        '
        Me.Timer_Button.Enabled = False
        Me.Timer_Button.Location = New System.Drawing.Point(12, 65)
        Me.Timer_Button.Name = "Timer_Button"
        Me.Timer_Button.Size = New System.Drawing.Size(100, 35)
        Me.Timer_Button.TabIndex = 2
        Me.Timer_Button.Text = "Timer"
        Me.Timer_Button.UseVisualStyleBackColor = True
        '
        'Air_Regs_Button
        '
        Me.Air_Regs_Button.Enabled = False
        Me.Air_Regs_Button.Location = New System.Drawing.Point(118, 65)
        Me.Air_Regs_Button.Name = "Air_Regs_Button"
        Me.Air_Regs_Button.Size = New System.Drawing.Size(100, 35)
        Me.Air_Regs_Button.TabIndex = 3
        Me.Air_Regs_Button.Text = "Air Regs"
        Me.Air_Regs_Button.UseVisualStyleBackColor = True
        '
        'Boost_Rev_Button
        '
        Me.Boost_Rev_Button.Enabled = False
        Me.Boost_Rev_Button.Location = New System.Drawing.Point(224, 65)
        Me.Boost_Rev_Button.Name = "Boost_Rev_Button"
        Me.Boost_Rev_Button.Size = New System.Drawing.Size(100, 35)
        Me.Boost_Rev_Button.TabIndex = 4
        Me.Boost_Rev_Button.Text = "Boost/Rev"
        Me.Boost_Rev_Button.UseVisualStyleBackColor = True
        '
        'CM_Settings_Button
        '
        Me.CM_Settings_Button.Location = New System.Drawing.Point(12, 106)
        Me.CM_Settings_Button.Name = "CM_Settings_Button"
        Me.CM_Settings_Button.Size = New System.Drawing.Size(100, 35)
        Me.CM_Settings_Button.TabIndex = 5
        Me.CM_Settings_Button.Text = "CM Settings"
        Me.CM_Settings_Button.UseVisualStyleBackColor = True
        '
        'Graph_Settings_Button
        '
        Me.Graph_Settings_Button.Location = New System.Drawing.Point(118, 106)
        Me.Graph_Settings_Button.Name = "Graph_Settings_Button"
        Me.Graph_Settings_Button.Size = New System.Drawing.Size(100, 35)
        Me.Graph_Settings_Button.TabIndex = 6
        Me.Graph_Settings_Button.Text = "Graph Settings"
        Me.Graph_Settings_Button.UseVisualStyleBackColor = True
        '
        'Main_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 153)
        Me.Controls.Add(Me.Graph_Settings_Button)
        Me.Controls.Add(Me.CM_Settings_Button)
        Me.Controls.Add(Me.Boost_Rev_Button)
        Me.Controls.Add(Me.Air_Regs_Button)
        Me.Controls.Add(Me.Timer_Button)
        Me.Controls.Add(Me.Save_Button)
        Me.Controls.Add(Me.Open_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Main_Form"
        Me.Text = "Command Module Data Editor"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Open_Button As System.Windows.Forms.Button
    Friend WithEvents Save_Button As System.Windows.Forms.Button
    Friend WithEvents Timer_Button As System.Windows.Forms.Button
    Friend WithEvents Air_Regs_Button As System.Windows.Forms.Button
    Friend WithEvents Boost_Rev_Button As System.Windows.Forms.Button
    Friend WithEvents CM_Settings_Button As System.Windows.Forms.Button
    Friend WithEvents Graph_Settings_Button As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
