<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label2 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PForm))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.k8 = New System.Windows.Forms.PictureBox()
        Me.k7 = New System.Windows.Forms.PictureBox()
        Me.k6 = New System.Windows.Forms.PictureBox()
        Me.k5 = New System.Windows.Forms.PictureBox()
        Me.k4 = New System.Windows.Forms.PictureBox()
        Me.k3 = New System.Windows.Forms.PictureBox()
        Me.k2 = New System.Windows.Forms.PictureBox()
        Me.k1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.k1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.BackColor = System.Drawing.Color.Transparent
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.DodgerBlue
        Label2.Location = New System.Drawing.Point(5, 7)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(154, 16)
        Label2.TabIndex = 68
        Label2.Text = "Personal encryption key."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(36, 299)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(198, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(36, 285)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter masterkey code:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(36, 391)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(138, 391)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(36, 335)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(198, 20)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(36, 321)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Repeat masterkey code:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(695, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(693, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 112)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "<"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(725, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 112)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = ">"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(168, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 15)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "max 128"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(171, 321)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "max 128"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGray
        Me.Label6.Location = New System.Drawing.Point(65, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 15)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "(standard key = red)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'k8
        '
        Me.k8.BackColor = System.Drawing.Color.Transparent
        Me.k8.BackgroundImage = CType(resources.GetObject("k8.BackgroundImage"), System.Drawing.Image)
        Me.k8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k8.Location = New System.Drawing.Point(183, 115)
        Me.k8.Name = "k8"
        Me.k8.Size = New System.Drawing.Size(40, 40)
        Me.k8.TabIndex = 48
        Me.k8.TabStop = False
        '
        'k7
        '
        Me.k7.BackColor = System.Drawing.Color.Transparent
        Me.k7.BackgroundImage = CType(resources.GetObject("k7.BackgroundImage"), System.Drawing.Image)
        Me.k7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k7.Location = New System.Drawing.Point(137, 115)
        Me.k7.Name = "k7"
        Me.k7.Size = New System.Drawing.Size(40, 40)
        Me.k7.TabIndex = 47
        Me.k7.TabStop = False
        '
        'k6
        '
        Me.k6.BackColor = System.Drawing.Color.Transparent
        Me.k6.BackgroundImage = CType(resources.GetObject("k6.BackgroundImage"), System.Drawing.Image)
        Me.k6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k6.Location = New System.Drawing.Point(92, 115)
        Me.k6.Name = "k6"
        Me.k6.Size = New System.Drawing.Size(40, 40)
        Me.k6.TabIndex = 46
        Me.k6.TabStop = False
        '
        'k5
        '
        Me.k5.BackColor = System.Drawing.Color.Transparent
        Me.k5.BackgroundImage = CType(resources.GetObject("k5.BackgroundImage"), System.Drawing.Image)
        Me.k5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k5.Location = New System.Drawing.Point(46, 115)
        Me.k5.Name = "k5"
        Me.k5.Size = New System.Drawing.Size(40, 40)
        Me.k5.TabIndex = 45
        Me.k5.TabStop = False
        '
        'k4
        '
        Me.k4.BackColor = System.Drawing.Color.Transparent
        Me.k4.BackgroundImage = CType(resources.GetObject("k4.BackgroundImage"), System.Drawing.Image)
        Me.k4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k4.Location = New System.Drawing.Point(183, 70)
        Me.k4.Name = "k4"
        Me.k4.Size = New System.Drawing.Size(40, 40)
        Me.k4.TabIndex = 44
        Me.k4.TabStop = False
        '
        'k3
        '
        Me.k3.BackColor = System.Drawing.Color.Transparent
        Me.k3.BackgroundImage = CType(resources.GetObject("k3.BackgroundImage"), System.Drawing.Image)
        Me.k3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k3.Location = New System.Drawing.Point(137, 70)
        Me.k3.Name = "k3"
        Me.k3.Size = New System.Drawing.Size(40, 40)
        Me.k3.TabIndex = 43
        Me.k3.TabStop = False
        '
        'k2
        '
        Me.k2.BackColor = System.Drawing.Color.Transparent
        Me.k2.BackgroundImage = CType(resources.GetObject("k2.BackgroundImage"), System.Drawing.Image)
        Me.k2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k2.Location = New System.Drawing.Point(91, 70)
        Me.k2.Name = "k2"
        Me.k2.Size = New System.Drawing.Size(40, 40)
        Me.k2.TabIndex = 42
        Me.k2.TabStop = False
        '
        'k1
        '
        Me.k1.BackColor = System.Drawing.Color.DodgerBlue
        Me.k1.BackgroundImage = CType(resources.GetObject("k1.BackgroundImage"), System.Drawing.Image)
        Me.k1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.k1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.k1.Location = New System.Drawing.Point(45, 70)
        Me.k1.Name = "k1"
        Me.k1.Size = New System.Drawing.Size(40, 40)
        Me.k1.TabIndex = 41
        Me.k1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.DarkGray
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "?"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Gainsboro
        Me.RadioButton2.Location = New System.Drawing.Point(153, 221)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "AES-ECB"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.ForeColor = System.Drawing.Color.Gainsboro
        Me.RadioButton1.Location = New System.Drawing.Point(58, 221)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "3DES-CBC"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.DarkGray
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(15, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "?"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.DarkGray
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(15, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "?"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.LinkColor = System.Drawing.Color.DodgerBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(162, 264)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(72, 13)
        Me.LinkLabel1.TabIndex = 70
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "generate new"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(234, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 23)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "X"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(33, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 15)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "Your key color :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(33, 194)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 15)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Your key encryption method :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(33, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 15)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Your masterkey :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(0, 27)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(261, 1)
        Me.Label30.TabIndex = 76
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(0, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(261, 1)
        Me.Label11.TabIndex = 77
        '
        'PForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(261, 425)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.k8)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.k7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.k6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.k5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.k4)
        Me.Controls.Add(Me.k1)
        Me.Controls.Add(Me.k3)
        Me.Controls.Add(Me.k2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Manager Lite"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.k1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents k8 As System.Windows.Forms.PictureBox
    Friend WithEvents k7 As System.Windows.Forms.PictureBox
    Friend WithEvents k6 As System.Windows.Forms.PictureBox
    Friend WithEvents k5 As System.Windows.Forms.PictureBox
    Friend WithEvents k4 As System.Windows.Forms.PictureBox
    Friend WithEvents k3 As System.Windows.Forms.PictureBox
    Friend WithEvents k2 As System.Windows.Forms.PictureBox
    Friend WithEvents k1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label11 As Label
End Class
