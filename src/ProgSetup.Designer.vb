<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProgSetup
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UI2Update = New System.Windows.Forms.CheckBox()
        Me.UIUpdate3 = New System.Windows.Forms.CheckBox()
        Me.UI4Update = New System.Windows.Forms.CheckBox()
        Me.UI5Update = New System.Windows.Forms.CheckBox()
        Me.UI6Update = New System.Windows.Forms.CheckBox()
        Me.UI2Installed = New System.Windows.Forms.Label()
        Me.UIInstalled4 = New System.Windows.Forms.Label()
        Me.UIInstalled5 = New System.Windows.Forms.Label()
        Me.UIInstalled6 = New System.Windows.Forms.Label()
        Me.UIInstalled3 = New System.Windows.Forms.Label()
        Me.UI1Installed = New System.Windows.Forms.Label()
        Me.UILabel6 = New System.Windows.Forms.Label()
        Me.UILabel2 = New System.Windows.Forms.Label()
        Me.UILabel3 = New System.Windows.Forms.Label()
        Me.UILable4 = New System.Windows.Forms.Label()
        Me.UILabel5 = New System.Windows.Forms.Label()
        Me.UI1Label = New System.Windows.Forms.Label()
        Me.UI1Update = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UserN52Install = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UserN52 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UserG19Label = New System.Windows.Forms.Label()
        Me.UserG15Update = New System.Windows.Forms.CheckBox()
        Me.UserG15Installed = New System.Windows.Forms.Label()
        Me.UserG15Label = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.UserG15Update)
        Me.GroupBox1.Controls.Add(Me.UserG15Installed)
        Me.GroupBox1.Controls.Add(Me.UserG15Label)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.UserG19Label)
        Me.GroupBox1.Controls.Add(Me.UserN52Install)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.UserN52)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.UI2Update)
        Me.GroupBox1.Controls.Add(Me.UIUpdate3)
        Me.GroupBox1.Controls.Add(Me.UI4Update)
        Me.GroupBox1.Controls.Add(Me.UI5Update)
        Me.GroupBox1.Controls.Add(Me.UI6Update)
        Me.GroupBox1.Controls.Add(Me.UI2Installed)
        Me.GroupBox1.Controls.Add(Me.UIInstalled4)
        Me.GroupBox1.Controls.Add(Me.UIInstalled5)
        Me.GroupBox1.Controls.Add(Me.UIInstalled6)
        Me.GroupBox1.Controls.Add(Me.UIInstalled3)
        Me.GroupBox1.Controls.Add(Me.UI1Installed)
        Me.GroupBox1.Controls.Add(Me.UILabel6)
        Me.GroupBox1.Controls.Add(Me.UILabel2)
        Me.GroupBox1.Controls.Add(Me.UILabel3)
        Me.GroupBox1.Controls.Add(Me.UILable4)
        Me.GroupBox1.Controls.Add(Me.UILabel5)
        Me.GroupBox1.Controls.Add(Me.UI1Label)
        Me.GroupBox1.Controls.Add(Me.UI1Update)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(463, 357)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'UI2Update
        '
        Me.UI2Update.AutoSize = True
        Me.UI2Update.Location = New System.Drawing.Point(201, 35)
        Me.UI2Update.Name = "UI2Update"
        Me.UI2Update.Size = New System.Drawing.Size(120, 17)
        Me.UI2Update.TabIndex = 19
        Me.UI2Update.Text = "Update UI Loader 2"
        Me.UI2Update.UseVisualStyleBackColor = True
        '
        'UIUpdate3
        '
        Me.UIUpdate3.AutoSize = True
        Me.UIUpdate3.Location = New System.Drawing.Point(201, 52)
        Me.UIUpdate3.Name = "UIUpdate3"
        Me.UIUpdate3.Size = New System.Drawing.Size(120, 17)
        Me.UIUpdate3.TabIndex = 18
        Me.UIUpdate3.Text = "Update UI Loader 3"
        Me.UIUpdate3.UseVisualStyleBackColor = True
        '
        'UI4Update
        '
        Me.UI4Update.AutoSize = True
        Me.UI4Update.Location = New System.Drawing.Point(201, 69)
        Me.UI4Update.Name = "UI4Update"
        Me.UI4Update.Size = New System.Drawing.Size(120, 17)
        Me.UI4Update.TabIndex = 17
        Me.UI4Update.Text = "Update UI Loader 4"
        Me.UI4Update.UseVisualStyleBackColor = True
        '
        'UI5Update
        '
        Me.UI5Update.AutoSize = True
        Me.UI5Update.Location = New System.Drawing.Point(201, 86)
        Me.UI5Update.Name = "UI5Update"
        Me.UI5Update.Size = New System.Drawing.Size(120, 17)
        Me.UI5Update.TabIndex = 16
        Me.UI5Update.Text = "Update UI Loader 5"
        Me.UI5Update.UseVisualStyleBackColor = True
        '
        'UI6Update
        '
        Me.UI6Update.AutoSize = True
        Me.UI6Update.Location = New System.Drawing.Point(201, 103)
        Me.UI6Update.Name = "UI6Update"
        Me.UI6Update.Size = New System.Drawing.Size(120, 17)
        Me.UI6Update.TabIndex = 15
        Me.UI6Update.Text = "Update UI Loader 6"
        Me.UI6Update.UseVisualStyleBackColor = True
        '
        'UI2Installed
        '
        Me.UI2Installed.AutoSize = True
        Me.UI2Installed.Location = New System.Drawing.Point(108, 37)
        Me.UI2Installed.Name = "UI2Installed"
        Me.UI2Installed.Size = New System.Drawing.Size(66, 13)
        Me.UI2Installed.TabIndex = 14
        Me.UI2Installed.Text = "Not Installed"
        '
        'UIInstalled4
        '
        Me.UIInstalled4.AutoSize = True
        Me.UIInstalled4.Location = New System.Drawing.Point(108, 70)
        Me.UIInstalled4.Name = "UIInstalled4"
        Me.UIInstalled4.Size = New System.Drawing.Size(66, 13)
        Me.UIInstalled4.TabIndex = 13
        Me.UIInstalled4.Text = "Not Installed"
        '
        'UIInstalled5
        '
        Me.UIInstalled5.AutoSize = True
        Me.UIInstalled5.Location = New System.Drawing.Point(108, 87)
        Me.UIInstalled5.Name = "UIInstalled5"
        Me.UIInstalled5.Size = New System.Drawing.Size(66, 13)
        Me.UIInstalled5.TabIndex = 12
        Me.UIInstalled5.Text = "Not Installed"
        '
        'UIInstalled6
        '
        Me.UIInstalled6.AutoSize = True
        Me.UIInstalled6.Location = New System.Drawing.Point(108, 104)
        Me.UIInstalled6.Name = "UIInstalled6"
        Me.UIInstalled6.Size = New System.Drawing.Size(66, 13)
        Me.UIInstalled6.TabIndex = 11
        Me.UIInstalled6.Text = "Not Installed"
        '
        'UIInstalled3
        '
        Me.UIInstalled3.AutoSize = True
        Me.UIInstalled3.Location = New System.Drawing.Point(108, 53)
        Me.UIInstalled3.Name = "UIInstalled3"
        Me.UIInstalled3.Size = New System.Drawing.Size(66, 13)
        Me.UIInstalled3.TabIndex = 9
        Me.UIInstalled3.Text = "Not Installed"
        '
        'UI1Installed
        '
        Me.UI1Installed.AutoSize = True
        Me.UI1Installed.Location = New System.Drawing.Point(108, 19)
        Me.UI1Installed.Name = "UI1Installed"
        Me.UI1Installed.Size = New System.Drawing.Size(66, 13)
        Me.UI1Installed.TabIndex = 8
        Me.UI1Installed.Text = "Not Installed"
        '
        'UILabel6
        '
        Me.UILabel6.AutoSize = True
        Me.UILabel6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UILabel6.Location = New System.Drawing.Point(6, 104)
        Me.UILabel6.Name = "UILabel6"
        Me.UILabel6.Size = New System.Drawing.Size(63, 13)
        Me.UILabel6.TabIndex = 7
        Me.UILabel6.Text = "UI Loader 6"
        '
        'UILabel2
        '
        Me.UILabel2.AutoSize = True
        Me.UILabel2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UILabel2.Location = New System.Drawing.Point(6, 36)
        Me.UILabel2.Name = "UILabel2"
        Me.UILabel2.Size = New System.Drawing.Size(63, 13)
        Me.UILabel2.TabIndex = 6
        Me.UILabel2.Text = "UI Loader 2"
        '
        'UILabel3
        '
        Me.UILabel3.AutoSize = True
        Me.UILabel3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UILabel3.Location = New System.Drawing.Point(6, 53)
        Me.UILabel3.Name = "UILabel3"
        Me.UILabel3.Size = New System.Drawing.Size(63, 13)
        Me.UILabel3.TabIndex = 5
        Me.UILabel3.Text = "UI Loader 3"
        '
        'UILable4
        '
        Me.UILable4.AutoSize = True
        Me.UILable4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UILable4.Location = New System.Drawing.Point(6, 70)
        Me.UILable4.Name = "UILable4"
        Me.UILable4.Size = New System.Drawing.Size(63, 13)
        Me.UILable4.TabIndex = 4
        Me.UILable4.Text = "UI Loader 4"
        '
        'UILabel5
        '
        Me.UILabel5.AutoSize = True
        Me.UILabel5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UILabel5.Location = New System.Drawing.Point(6, 87)
        Me.UILabel5.Name = "UILabel5"
        Me.UILabel5.Size = New System.Drawing.Size(63, 13)
        Me.UILabel5.TabIndex = 3
        Me.UILabel5.Text = "UI Loader 5"
        '
        'UI1Label
        '
        Me.UI1Label.AutoSize = True
        Me.UI1Label.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UI1Label.Location = New System.Drawing.Point(6, 19)
        Me.UI1Label.Name = "UI1Label"
        Me.UI1Label.Size = New System.Drawing.Size(63, 13)
        Me.UI1Label.TabIndex = 2
        Me.UI1Label.Text = "UI Loader 1"
        '
        'UI1Update
        '
        Me.UI1Update.AutoSize = True
        Me.UI1Update.Location = New System.Drawing.Point(201, 18)
        Me.UI1Update.Name = "UI1Update"
        Me.UI1Update.Size = New System.Drawing.Size(120, 17)
        Me.UI1Update.TabIndex = 1
        Me.UI1Update.Text = "Update UI Loader 1"
        Me.UI1Update.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(269, 170)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 17)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.Text = "Update UI Loader 6"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(176, 171)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Not Installed"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Location = New System.Drawing.Point(74, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "UI Loader 6"
        '
        'UserN52Install
        '
        Me.UserN52Install.AutoSize = True
        Me.UserN52Install.Location = New System.Drawing.Point(277, 178)
        Me.UserN52Install.Name = "UserN52Install"
        Me.UserN52Install.Size = New System.Drawing.Size(120, 17)
        Me.UserN52Install.TabIndex = 25
        Me.UserN52Install.Text = "Update UI Loader 6"
        Me.UserN52Install.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Not Installed"
        '
        'UserN52
        '
        Me.UserN52.AutoSize = True
        Me.UserN52.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UserN52.Location = New System.Drawing.Point(82, 179)
        Me.UserN52.Name = "UserN52"
        Me.UserN52.Size = New System.Drawing.Size(68, 13)
        Me.UserN52.TabIndex = 23
        Me.UserN52.Text = "User file N52"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(201, 138)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(120, 17)
        Me.CheckBox3.TabIndex = 28
        Me.CheckBox3.Text = "Update UI Loader 6"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(108, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Not Installed"
        '
        'UserG19Label
        '
        Me.UserG19Label.AutoSize = True
        Me.UserG19Label.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UserG19Label.Location = New System.Drawing.Point(6, 139)
        Me.UserG19Label.Name = "UserG19Label"
        Me.UserG19Label.Size = New System.Drawing.Size(68, 13)
        Me.UserG19Label.TabIndex = 26
        Me.UserG19Label.Text = "User file G19"
        '
        'UserG15Update
        '
        Me.UserG15Update.AutoSize = True
        Me.UserG15Update.Location = New System.Drawing.Point(201, 120)
        Me.UserG15Update.Name = "UserG15Update"
        Me.UserG15Update.Size = New System.Drawing.Size(125, 17)
        Me.UserG15Update.TabIndex = 31
        Me.UserG15Update.Text = "Update User file G15"
        Me.UserG15Update.UseVisualStyleBackColor = True
        '
        'UserG15Installed
        '
        Me.UserG15Installed.AutoSize = True
        Me.UserG15Installed.Location = New System.Drawing.Point(108, 121)
        Me.UserG15Installed.Name = "UserG15Installed"
        Me.UserG15Installed.Size = New System.Drawing.Size(66, 13)
        Me.UserG15Installed.TabIndex = 30
        Me.UserG15Installed.Text = "Not Installed"
        '
        'UserG15Label
        '
        Me.UserG15Label.AutoSize = True
        Me.UserG15Label.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.UserG15Label.Location = New System.Drawing.Point(6, 121)
        Me.UserG15Label.Name = "UserG15Label"
        Me.UserG15Label.Size = New System.Drawing.Size(68, 13)
        Me.UserG15Label.TabIndex = 29
        Me.UserG15Label.Text = "User file G15"
        '
        'ProgSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 463)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ProgSetup"
        Me.Text = "TallaTec Drox Program Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents UI1Update As System.Windows.Forms.CheckBox
    Friend WithEvents UI2Installed As System.Windows.Forms.Label
    Friend WithEvents UIInstalled4 As System.Windows.Forms.Label
    Friend WithEvents UIInstalled5 As System.Windows.Forms.Label
    Friend WithEvents UIInstalled6 As System.Windows.Forms.Label
    Friend WithEvents UIInstalled3 As System.Windows.Forms.Label
    Friend WithEvents UI1Installed As System.Windows.Forms.Label
    Friend WithEvents UILabel6 As System.Windows.Forms.Label
    Friend WithEvents UILabel2 As System.Windows.Forms.Label
    Friend WithEvents UILabel3 As System.Windows.Forms.Label
    Friend WithEvents UILable4 As System.Windows.Forms.Label
    Friend WithEvents UILabel5 As System.Windows.Forms.Label
    Friend WithEvents UI1Label As System.Windows.Forms.Label
    Friend WithEvents UI2Update As System.Windows.Forms.CheckBox
    Friend WithEvents UIUpdate3 As System.Windows.Forms.CheckBox
    Friend WithEvents UI4Update As System.Windows.Forms.CheckBox
    Friend WithEvents UI5Update As System.Windows.Forms.CheckBox
    Friend WithEvents UI6Update As System.Windows.Forms.CheckBox
    Friend WithEvents UserG15Update As System.Windows.Forms.CheckBox
    Friend WithEvents UserG15Installed As System.Windows.Forms.Label
    Friend WithEvents UserG15Label As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UserG19Label As System.Windows.Forms.Label
    Friend WithEvents UserN52Install As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UserN52 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
