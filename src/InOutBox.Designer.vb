<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InOutBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents User_Password_Label As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TextBox_Pasword As System.Windows.Forms.TextBox
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.User_Password_Label = New System.Windows.Forms.Label
        Me.TextBox_Pasword = New System.Windows.Forms.TextBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Button_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'User_Password_Label
        '
        Me.User_Password_Label.BackColor = System.Drawing.Color.Transparent
        Me.User_Password_Label.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_Password_Label.Location = New System.Drawing.Point(0, 0)
        Me.User_Password_Label.Name = "User_Password_Label"
        Me.User_Password_Label.Size = New System.Drawing.Size(288, 23)
        Me.User_Password_Label.TabIndex = 0
        Me.User_Password_Label.Text = "Enter ADMINISTRATOR Password"
        Me.User_Password_Label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox_Pasword
        '
        Me.TextBox_Pasword.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Pasword.Location = New System.Drawing.Point(56, 32)
        Me.TextBox_Pasword.Name = "TextBox_Pasword"
        Me.TextBox_Pasword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_Pasword.Size = New System.Drawing.Size(184, 25)
        Me.TextBox_Pasword.TabIndex = 1
        Me.TextBox_Pasword.Text = "view"
        '
        'OK_Button
        '
        Me.OK_Button.BackColor = System.Drawing.Color.Transparent
        Me.OK_Button.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(168, 80)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(72, 32)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "OK"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.Button_Cancel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Cancel.Location = New System.Drawing.Point(56, 80)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(72, 32)
        Me.Button_Cancel.TabIndex = 6
        Me.Button_Cancel.Text = "Cancel"
        '
        'InOutBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(292, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.TextBox_Pasword)
        Me.Controls.Add(Me.User_Password_Label)
        Me.Name = "InOutBox"
        Me.Text = "."
        Me.ResumeLayout(False)

    End Sub

End Class
