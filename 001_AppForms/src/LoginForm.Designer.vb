<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso Components IsNot Nothing Then
                Components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.CancelBox = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.Components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupLabel = New System.Windows.Forms.Label()
        Me.UserNLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.Components)
        Me.OkBox = New System.Windows.Forms.PictureBox()
        Me.FailLabel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.FadeinTimer = New System.Windows.Forms.Timer(Me.Components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.RegisterMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextTimer = New System.Windows.Forms.Timer(Me.Components)
        CType(Me.CancelBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.OkBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CancelBox
        '
        Me.CancelBox.BackColor = System.Drawing.Color.Transparent
        Me.CancelBox.BackgroundImage = Support.Xml.c.Templates.bbk
        Me.CancelBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelBox.Location = New System.Drawing.Point(21, 12)
        Me.CancelBox.Name = "Cancel"
        Me.CancelBox.Size = New System.Drawing.Size(79, 78)
        Me.CancelBox.TabIndex = 0
        Me.CancelBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CancelBox, "Exit")
        '
        'Timer1
        '
        Me.Timer1.Interval = 4
        '
        'Timer2
        '
        Me.Timer2.Interval = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.GroupLabel)
        Me.Panel2.Controls.Add(Me.UserNLabel)
        Me.Panel2.Location = New System.Drawing.Point(127, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(323, 51)
        Me.Panel2.TabIndex = 4
        '
        'GroupLabel
        '
        Me.GroupLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupLabel.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.GroupLabel.Location = New System.Drawing.Point(0, 30)
        Me.GroupLabel.Name = "group"
        Me.GroupLabel.Size = New System.Drawing.Size(323, 21)
        Me.GroupLabel.TabIndex = 3
        Me.GroupLabel.Text = "NULL"
        Me.GroupLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserNLabel
        '
        Me.UserNLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.UserNLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserNLabel.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.UserNLabel.Location = New System.Drawing.Point(0, 0)
        Me.UserNLabel.Name = "userN"
        Me.UserNLabel.Size = New System.Drawing.Size(323, 23)
        Me.UserNLabel.TabIndex = 2
        Me.UserNLabel.Text = "NULL"
        Me.UserNLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Image = Support.Xml.c.Templates.bbc
        Me.Label3.Location = New System.Drawing.Point(95, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(346, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OkBox
        '
        Me.OkBox.BackColor = System.Drawing.Color.Transparent
        Me.OkBox.BackgroundImage = Support.Xml.c.Templates.bbi
        Me.OkBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OkBox.Location = New System.Drawing.Point(469, 32)
        Me.OkBox.Name = "OK"
        Me.OkBox.Size = New System.Drawing.Size(44, 41)
        Me.OkBox.TabIndex = 7
        Me.OkBox.TabStop = False
        Me.ToolTip1.SetToolTip(Me.OkBox, "Login")
        '
        'FailLabel
        '
        Me.FailLabel.BackColor = System.Drawing.Color.Transparent
        Me.FailLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FailLabel.ForeColor = System.Drawing.Color.Gainsboro
        Me.FailLabel.Location = New System.Drawing.Point(480, 74)
        Me.FailLabel.Name = "Fail"
        Me.FailLabel.Size = New System.Drawing.Size(25, 23)
        Me.FailLabel.TabIndex = 8
        Me.FailLabel.Text = "1"
        Me.FailLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.FailLabel, "NULL")
        Me.FailLabel.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PasswordTextBox)
        Me.Panel1.Controls.Add(Me.UsernameTextBox)
        Me.Panel1.Location = New System.Drawing.Point(126, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(326, 51)
        Me.Panel1.TabIndex = 6
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.BackColor = System.Drawing.Color.Black
        Me.PasswordTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PasswordTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextBox.ForeColor = System.Drawing.Color.Silver
        Me.PasswordTextBox.Location = New System.Drawing.Point(4, 29)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(318, 21)
        Me.PasswordTextBox.TabIndex = 3
        Me.PasswordTextBox.Text = "NULL"
        Me.PasswordTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PasswordTextBox.UseSystemPasswordChar = True
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.BackColor = System.Drawing.Color.Black
        Me.UsernameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UsernameTextBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameTextBox.ForeColor = System.Drawing.Color.Silver
        Me.UsernameTextBox.HideSelection = False
        Me.UsernameTextBox.Location = New System.Drawing.Point(4, 4)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(318, 21)
        Me.UsernameTextBox.TabIndex = 2
        Me.UsernameTextBox.Text = "NULL"
        Me.UsernameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FadeinTimer
        '
        Me.FadeinTimer.Interval = 40
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegisterMenuItem, Me.HomeMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(117, 48)
        '
        'RegisterMenuItem
        '
        Me.RegisterMenuItem.BackColor = System.Drawing.Color.Gray
        Me.RegisterMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RegisterMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterMenuItem.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.RegisterMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RegisterMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.RegisterMenuItem.Text = "Register"
        Me.RegisterMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'HomeMenuItem
        '
        Me.HomeMenuItem.BackColor = System.Drawing.Color.Gray
        Me.HomeMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HomeMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HomeMenuItem.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.HomeMenuItem.Name = "HomeToolStripMenuItem"
        Me.HomeMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.HomeMenuItem.Text = "Site Home"
        Me.HomeMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HomeMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'TextTimer
        '
        Me.TextTimer.Interval = 145
        '
        'LoginForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(531, 141)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.OkBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CancelBox)
        Me.Controls.Add(Me.FailLabel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form2"
        Me.Opacity = 0.0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Login"
        Me.TransparencyKey = System.Drawing.Color.DimGray
        CType(Me.CancelBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.OkBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelBox As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupLabel As System.Windows.Forms.Label
    Friend WithEvents UserNLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OkBox As System.Windows.Forms.PictureBox
    Friend WithEvents FailLabel As System.Windows.Forms.Label
    Friend WithEvents FadeinTimer As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RegisterMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HomeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextTimer As System.Windows.Forms.Timer
End Class
