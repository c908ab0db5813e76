<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
  Inherits System.Windows.Forms.Form

  'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Tim1_TextBox10 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox7 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox6 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox5 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox4 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Tim1_TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Tim2_TextBox10 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox7 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox6 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox5 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox4 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox3 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox2 = New System.Windows.Forms.TextBox()
        Me.Tim2_TextBox1 = New System.Windows.Forms.TextBox()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.FontDialog3 = New System.Windows.Forms.FontDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.StartButton2 = New System.Windows.Forms.Button()
        Me.TimeLabel2 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "2025/02/12  金曜日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＤＨＰ特太ゴシック体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-4, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 50)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "12:12:12"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.FullOpen = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox10)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox7)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox6)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox5)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox4)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox3)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox2)
        Me.GroupBox6.Controls.Add(Me.Tim1_TextBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(264, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(136, 289)
        Me.GroupBox6.TabIndex = 372
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Label1_2025/02/23"
        Me.GroupBox6.Visible = False
        '
        'Tim1_TextBox10
        '
        Me.Tim1_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox10.Location = New System.Drawing.Point(6, 263)
        Me.Tim1_TextBox10.Name = "Tim1_TextBox10"
        Me.Tim1_TextBox10.Size = New System.Drawing.Size(100, 20)
        Me.Tim1_TextBox10.TabIndex = 7
        Me.Tim1_TextBox10.Text = "Microsoft Sans Serif,8.25,Red"
        '
        'Tim1_TextBox7
        '
        Me.Tim1_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox7.Location = New System.Drawing.Point(5, 189)
        Me.Tim1_TextBox7.Name = "Tim1_TextBox7"
        Me.Tim1_TextBox7.Size = New System.Drawing.Size(100, 20)
        Me.Tim1_TextBox7.TabIndex = 6
        Me.Tim1_TextBox7.Text = "Regular"
        '
        'Tim1_TextBox6
        '
        Me.Tim1_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox6.Location = New System.Drawing.Point(5, 163)
        Me.Tim1_TextBox6.Name = "Tim1_TextBox6"
        Me.Tim1_TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.Tim1_TextBox6.TabIndex = 5
        Me.Tim1_TextBox6.Text = "False"
        '
        'Tim1_TextBox5
        '
        Me.Tim1_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox5.Location = New System.Drawing.Point(5, 137)
        Me.Tim1_TextBox5.Name = "Tim1_TextBox5"
        Me.Tim1_TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.Tim1_TextBox5.TabIndex = 4
        Me.Tim1_TextBox5.Text = "False"
        '
        'Tim1_TextBox4
        '
        Me.Tim1_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox4.Location = New System.Drawing.Point(5, 110)
        Me.Tim1_TextBox4.Name = "Tim1_TextBox4"
        Me.Tim1_TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.Tim1_TextBox4.TabIndex = 3
        Me.Tim1_TextBox4.Text = "False"
        '
        'Tim1_TextBox3
        '
        Me.Tim1_TextBox3.BackColor = System.Drawing.Color.White
        Me.Tim1_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox3.Location = New System.Drawing.Point(5, 84)
        Me.Tim1_TextBox3.Name = "Tim1_TextBox3"
        Me.Tim1_TextBox3.Size = New System.Drawing.Size(125, 20)
        Me.Tim1_TextBox3.TabIndex = 2
        Me.Tim1_TextBox3.Text = "255,255,255"
        '
        'Tim1_TextBox2
        '
        Me.Tim1_TextBox2.BackColor = System.Drawing.Color.White
        Me.Tim1_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox2.Location = New System.Drawing.Point(6, 58)
        Me.Tim1_TextBox2.Name = "Tim1_TextBox2"
        Me.Tim1_TextBox2.Size = New System.Drawing.Size(124, 20)
        Me.Tim1_TextBox2.TabIndex = 1
        Me.Tim1_TextBox2.Text = "14.25"
        '
        'Tim1_TextBox1
        '
        Me.Tim1_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim1_TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tim1_TextBox1.Location = New System.Drawing.Point(6, 16)
        Me.Tim1_TextBox1.Name = "Tim1_TextBox1"
        Me.Tim1_TextBox1.Size = New System.Drawing.Size(124, 22)
        Me.Tim1_TextBox1.TabIndex = 0
        Me.Tim1_TextBox1.Text = "Microsoft Sans Serif"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox10)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox7)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox6)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox5)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox4)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox3)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox2)
        Me.GroupBox1.Controls.Add(Me.Tim2_TextBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(406, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(142, 284)
        Me.GroupBox1.TabIndex = 373
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Label2_12:23:58"
        Me.GroupBox1.Visible = False
        '
        'Tim2_TextBox10
        '
        Me.Tim2_TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox10.Location = New System.Drawing.Point(6, 258)
        Me.Tim2_TextBox10.Name = "Tim2_TextBox10"
        Me.Tim2_TextBox10.Size = New System.Drawing.Size(100, 20)
        Me.Tim2_TextBox10.TabIndex = 15
        Me.Tim2_TextBox10.Text = "Microsoft Sans Serif,8.25,Red"
        '
        'Tim2_TextBox7
        '
        Me.Tim2_TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox7.Location = New System.Drawing.Point(5, 184)
        Me.Tim2_TextBox7.Name = "Tim2_TextBox7"
        Me.Tim2_TextBox7.Size = New System.Drawing.Size(100, 20)
        Me.Tim2_TextBox7.TabIndex = 14
        Me.Tim2_TextBox7.Text = "Regular"
        '
        'Tim2_TextBox6
        '
        Me.Tim2_TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox6.Location = New System.Drawing.Point(5, 158)
        Me.Tim2_TextBox6.Name = "Tim2_TextBox6"
        Me.Tim2_TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.Tim2_TextBox6.TabIndex = 13
        Me.Tim2_TextBox6.Text = "False"
        '
        'Tim2_TextBox5
        '
        Me.Tim2_TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox5.Location = New System.Drawing.Point(5, 132)
        Me.Tim2_TextBox5.Name = "Tim2_TextBox5"
        Me.Tim2_TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.Tim2_TextBox5.TabIndex = 12
        Me.Tim2_TextBox5.Text = "False"
        '
        'Tim2_TextBox4
        '
        Me.Tim2_TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox4.Location = New System.Drawing.Point(5, 105)
        Me.Tim2_TextBox4.Name = "Tim2_TextBox4"
        Me.Tim2_TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.Tim2_TextBox4.TabIndex = 11
        Me.Tim2_TextBox4.Text = "False"
        '
        'Tim2_TextBox3
        '
        Me.Tim2_TextBox3.BackColor = System.Drawing.Color.White
        Me.Tim2_TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox3.Location = New System.Drawing.Point(5, 79)
        Me.Tim2_TextBox3.Name = "Tim2_TextBox3"
        Me.Tim2_TextBox3.Size = New System.Drawing.Size(125, 20)
        Me.Tim2_TextBox3.TabIndex = 10
        Me.Tim2_TextBox3.Text = "255,255,255"
        '
        'Tim2_TextBox2
        '
        Me.Tim2_TextBox2.BackColor = System.Drawing.Color.White
        Me.Tim2_TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox2.Location = New System.Drawing.Point(6, 53)
        Me.Tim2_TextBox2.Name = "Tim2_TextBox2"
        Me.Tim2_TextBox2.Size = New System.Drawing.Size(124, 20)
        Me.Tim2_TextBox2.TabIndex = 9
        Me.Tim2_TextBox2.Text = "14.25"
        '
        'Tim2_TextBox1
        '
        Me.Tim2_TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tim2_TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tim2_TextBox1.Location = New System.Drawing.Point(5, 19)
        Me.Tim2_TextBox1.Name = "Tim2_TextBox1"
        Me.Tim2_TextBox1.Size = New System.Drawing.Size(124, 22)
        Me.Tim2_TextBox1.TabIndex = 8
        Me.Tim2_TextBox1.Text = "Microsoft Sans Serif"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(264, 307)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 57)
        Me.GroupBox2.TabIndex = 374
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        Me.GroupBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(20, 26)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 375
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.StartButton2)
        Me.GroupBox3.Controls.Add(Me.TimeLabel2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 111)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(223, 130)
        Me.GroupBox3.TabIndex = 375
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Stop Watch"
        '
        'StartButton2
        '
        Me.StartButton2.Location = New System.Drawing.Point(140, 97)
        Me.StartButton2.Name = "StartButton2"
        Me.StartButton2.Size = New System.Drawing.Size(75, 23)
        Me.StartButton2.TabIndex = 376
        Me.StartButton2.Text = "Start"
        Me.StartButton2.UseVisualStyleBackColor = True
        '
        'TimeLabel2
        '
        Me.TimeLabel2.AutoSize = True
        Me.TimeLabel2.Font = New System.Drawing.Font("ＤＨＰ特太ゴシック体", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TimeLabel2.ForeColor = System.Drawing.Color.Red
        Me.TimeLabel2.Location = New System.Drawing.Point(6, 23)
        Me.TimeLabel2.Name = "TimeLabel2"
        Me.TimeLabel2.Size = New System.Drawing.Size(209, 68)
        Me.TimeLabel2.TabIndex = 2
        Me.TimeLabel2.Text = "12:12"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(145, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 25)
        Me.Button1.TabIndex = 376
        Me.Button1.Text = "Stop Watch"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(239, 249)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Tim_1010p     Ver1.1"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
  Friend WithEvents Label2 As Label
  Friend WithEvents FontDialog1 As FontDialog
  Friend WithEvents ColorDialog1 As ColorDialog
  Friend WithEvents Timer1 As Timer
  Friend WithEvents GroupBox6 As GroupBox
  Friend WithEvents Tim1_TextBox3 As TextBox
  Friend WithEvents Tim1_TextBox2 As TextBox
  Friend WithEvents Tim1_TextBox1 As TextBox
  Friend WithEvents GroupBox1 As GroupBox
  Friend WithEvents FontDialog2 As FontDialog
  Friend WithEvents FontDialog3 As FontDialog
  Friend WithEvents Tim1_TextBox7 As TextBox
  Friend WithEvents Tim1_TextBox6 As TextBox
  Friend WithEvents Tim1_TextBox5 As TextBox
  Friend WithEvents Tim1_TextBox4 As TextBox
  Friend WithEvents Tim1_TextBox10 As TextBox
  Friend WithEvents Tim2_TextBox10 As TextBox
  Friend WithEvents Tim2_TextBox7 As TextBox
  Friend WithEvents Tim2_TextBox6 As TextBox
  Friend WithEvents Tim2_TextBox5 As TextBox
  Friend WithEvents Tim2_TextBox4 As TextBox
  Friend WithEvents Tim2_TextBox3 As TextBox
  Friend WithEvents Tim2_TextBox2 As TextBox
  Friend WithEvents Tim2_TextBox1 As TextBox
  Friend WithEvents GroupBox2 As GroupBox
  Friend WithEvents TextBox1 As TextBox
  Friend WithEvents GroupBox3 As GroupBox
  Friend WithEvents TimeLabel2 As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents StartButton2 As Button
    Friend WithEvents Button1 As Button
End Class
