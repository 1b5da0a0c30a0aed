<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_email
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
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_email))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.L_to = New System.Windows.Forms.Label
        Me.T_from = New System.Windows.Forms.TextBox
        Me.T_TEXT = New System.Windows.Forms.TextBox
        Me.T_user_comments = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.P_exit = New System.Windows.Forms.PictureBox
        Me.P_send = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.P_exit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_send, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = " To:  "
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
        Me.Label2.Text = "From:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_to
        '
        Me.L_to.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L_to.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.L_to.Location = New System.Drawing.Point(96, 15)
        Me.L_to.Name = "L_to"
        Me.L_to.Size = New System.Drawing.Size(295, 19)
        Me.L_to.TabIndex = 2
        Me.L_to.Text = "support@vendor.example"
        '
        'T_from
        '
        Me.T_from.BackColor = System.Drawing.SystemColors.Window
        Me.T_from.Location = New System.Drawing.Point(96, 44)
        Me.T_from.Name = "T_from"
        Me.T_from.Size = New System.Drawing.Size(291, 20)
        Me.T_from.TabIndex = 3
        '
        'T_TEXT
        '
        Me.T_TEXT.BackColor = System.Drawing.Color.White
        Me.T_TEXT.Enabled = False
        Me.T_TEXT.ForeColor = System.Drawing.Color.DimGray
        Me.T_TEXT.Location = New System.Drawing.Point(96, 78)
        Me.T_TEXT.Multiline = True
        Me.T_TEXT.Name = "T_TEXT"
        Me.T_TEXT.Size = New System.Drawing.Size(291, 25)
        Me.T_TEXT.TabIndex = 7
        Me.T_TEXT.Text = "Product: ObroVik Confidential"
        '
        'T_user_comments
        '
        Me.T_user_comments.Location = New System.Drawing.Point(15, 122)
        Me.T_user_comments.Multiline = True
        Me.T_user_comments.Name = "T_user_comments"
        Me.T_user_comments.Size = New System.Drawing.Size(372, 176)
        Me.T_user_comments.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(12, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Comments:"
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
        'P_exit
        '
        Me.P_exit.BackColor = System.Drawing.Color.Transparent
        Me.P_exit.BackgroundImage = CType(Resources.GetObject("P_exit.BackgroundImage"), System.Drawing.Image)
        Me.P_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.P_exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_exit.InitialImage = CType(Resources.GetObject("P_exit.InitialImage"), System.Drawing.Image)
        Me.P_exit.Location = New System.Drawing.Point(337, 304)
        Me.P_exit.Name = "P_exit"
        Me.P_exit.Size = New System.Drawing.Size(50, 50)
        Me.P_exit.TabIndex = 8
        Me.P_exit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P_exit, "Exit ")
        '
        'P_send
        '
        Me.P_send.BackColor = System.Drawing.Color.Transparent
        Me.P_send.BackgroundImage = My.Resources.Resources.mail2
        Me.P_send.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_send.InitialImage = CType(Resources.GetObject("P_send.InitialImage"), System.Drawing.Image)
        Me.P_send.Location = New System.Drawing.Point(259, 304)
        Me.P_send.Name = "P_send"
        Me.P_send.Size = New System.Drawing.Size(49, 50)
        Me.P_send.TabIndex = 6
        Me.P_send.TabStop = False
        Me.ToolTip1.SetToolTip(Me.P_send, "Send this email ....")
        Me.P_send.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(12, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 19)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Subject:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'F_email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImage = CType(Resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(402, 363)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.T_user_comments)
        Me.Controls.Add(Me.P_exit)
        Me.Controls.Add(Me.T_TEXT)
        Me.Controls.Add(Me.P_send)
        Me.Controls.Add(Me.T_from)
        Me.Controls.Add(Me.L_to)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(Resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ObroVik Confidential"
        CType(Me.P_exit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_send, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_to As System.Windows.Forms.Label
    Friend WithEvents T_from As System.Windows.Forms.TextBox
    Friend WithEvents P_send As System.Windows.Forms.PictureBox
    Friend WithEvents T_TEXT As System.Windows.Forms.TextBox
    Friend WithEvents P_exit As System.Windows.Forms.PictureBox
    Friend WithEvents T_user_comments As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
