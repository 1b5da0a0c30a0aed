<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_access
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.T_user = New System.Windows.Forms.TextBox
        Me.T_pass = New System.Windows.Forms.TextBox
        Me.T_folder = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.P_enter = New System.Windows.Forms.PictureBox
        Me.P_email = New System.Windows.Forms.PictureBox
        Me.P_exit = New System.Windows.Forms.PictureBox
        CType(Me.P_enter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_exit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(9, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(9, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "New folder:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'T_user
        '
        Me.T_user.Location = New System.Drawing.Point(96, 14)
        Me.T_user.Name = "T_user"
        Me.T_user.Size = New System.Drawing.Size(291, 20)
        Me.T_user.TabIndex = 3
        '
        'T_pass
        '
        Me.T_pass.Location = New System.Drawing.Point(96, 44)
        Me.T_pass.Name = "T_pass"
        Me.T_pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.T_pass.Size = New System.Drawing.Size(291, 20)
        Me.T_pass.TabIndex = 4
        '
        'T_folder
        '
        Me.T_folder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.T_folder.ForeColor = System.Drawing.Color.DimGray
        Me.T_folder.Location = New System.Drawing.Point(96, 74)
        Me.T_folder.Name = "T_folder"
        Me.T_folder.ReadOnly = True
        Me.T_folder.Size = New System.Drawing.Size(291, 20)
        Me.T_folder.TabIndex = 5
        Me.T_folder.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'P_enter
        '
        Me.P_enter.BackColor = System.Drawing.Color.Transparent
        Me.P_enter.BackgroundImage = My.Resources.tickENABLED
        Me.P_enter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.P_enter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_enter.Location = New System.Drawing.Point(337, 110)
        Me.P_enter.Name = "P_enter"
        Me.P_enter.Size = New System.Drawing.Size(50, 50)
        Me.P_enter.TabIndex = 6
        Me.P_enter.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P_enter, "Enter")
        '
        'P_email
        '
        Me.P_email.BackColor = System.Drawing.Color.Transparent
        Me.P_email.BackgroundImage = My.Resources.mail2
        Me.P_email.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.P_email.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_email.Location = New System.Drawing.Point(15, 110)
        Me.P_email.Name = "P_email"
        Me.P_email.Size = New System.Drawing.Size(50, 50)
        Me.P_email.TabIndex = 7
        Me.P_email.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P_email, "Email support")
        '
        'P_exit
        '
        Me.P_exit.BackColor = System.Drawing.Color.Transparent
        Me.P_exit.BackgroundImage = My.Resources.delete2
        Me.P_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.P_exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_exit.Location = New System.Drawing.Point(259, 110)
        Me.P_exit.Name = "P_exit"
        Me.P_exit.Size = New System.Drawing.Size(50, 50)
        Me.P_exit.TabIndex = 8
        Me.P_exit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P_exit, "Exit ")
        '
        'F_access
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(402, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_exit)
        Me.Controls.Add(Me.P_email)
        Me.Controls.Add(Me.P_enter)
        Me.Controls.Add(Me.T_folder)
        Me.Controls.Add(Me.T_pass)
        Me.Controls.Add(Me.T_user)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "F_access"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ObroVik Confidential"
        CType(Me.P_enter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_exit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_user As System.Windows.Forms.TextBox
    Friend WithEvents T_pass As System.Windows.Forms.TextBox
    Friend WithEvents T_folder As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents P_enter As System.Windows.Forms.PictureBox
    Friend WithEvents P_email As System.Windows.Forms.PictureBox
    Friend WithEvents P_exit As System.Windows.Forms.PictureBox
End Class
