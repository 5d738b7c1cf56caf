<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Air_Reg_Form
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
        Me.AR_Tabs = New System.Windows.Forms.TabControl()
        Me.Main_Menu_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'AR_Tabs
        '
        Me.AR_Tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AR_Tabs.Location = New System.Drawing.Point(6, 5)
        Me.AR_Tabs.Name = "AR_Tabs"
        Me.AR_Tabs.SelectedIndex = 0
        Me.AR_Tabs.Size = New System.Drawing.Size(1000, 500)
        Me.AR_Tabs.TabIndex = 0
        '
        'Main_Menu_Button
        '
        Me.Main_Menu_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Main_Menu_Button.Location = New System.Drawing.Point(11, 515)
        Me.Main_Menu_Button.Name = "Main_Menu_Button"
        Me.Main_Menu_Button.Size = New System.Drawing.Size(72, 35)
        Me.Main_Menu_Button.TabIndex = 1
        Me.Main_Menu_Button.Text = "Main Menu"
        Me.Main_Menu_Button.UseVisualStyleBackColor = True
        '
        'Air_Reg_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 560)
        Me.Controls.Add(Me.Main_Menu_Button)
        Me.Controls.Add(Me.AR_Tabs)
        Me.Name = "Air_Reg_Form"
        Me.Text = "Air Regs"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AR_Tabs As System.Windows.Forms.TabControl
    Friend WithEvents Main_Menu_Button As System.Windows.Forms.Button
End Class
