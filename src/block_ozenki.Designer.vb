<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class block_ozenki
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.temp_nije = New System.Windows.Forms.CheckBox()
        Me.temp_norma = New System.Windows.Forms.CheckBox()
        Me.temp_vishe = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sposob_bukvi = New System.Windows.Forms.CheckBox()
        Me.sposob_slogi = New System.Windows.Forms.CheckBox()
        Me.sposob_slogiislova = New System.Windows.Forms.CheckBox()
        Me.sposob_slova = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.oshib_bez = New System.Windows.Forms.CheckBox()
        Me.oshib_odin = New System.Windows.Forms.CheckBox()
        Me.oshib_bolee = New System.Windows.Forms.CheckBox()
        Me.vid_zamenabykv = New System.Windows.Forms.CheckBox()
        Me.vid_propysk = New System.Windows.Forms.CheckBox()
        Me.vid_ydarenie = New System.Windows.Forms.CheckBox()
        Me.vid_okonchan = New System.Windows.Forms.CheckBox()
        Me.vid_poterya = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ozen = New System.Windows.Forms.TextBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.main_top_2
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(627, 13)
        Me.PictureBox1.TabIndex = 107
        Me.PictureBox1.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.main_down
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(-2, 360)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(627, 13)
        Me.PictureBox6.TabIndex = 110
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.main_right
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(481, -1)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(13, 374)
        Me.PictureBox5.TabIndex = 109
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.main_left_5
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(-1, 12)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(13, 361)
        Me.PictureBox4.TabIndex = 108
        Me.PictureBox4.TabStop = False
        '
        'temp_nije
        '
        Me.temp_nije.AutoSize = True
        Me.temp_nije.BackColor = System.Drawing.Color.Transparent
        Me.temp_nije.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.temp_nije.ForeColor = System.Drawing.Color.White
        Me.temp_nije.Location = New System.Drawing.Point(48, 63)
        Me.temp_nije.Name = "temp_nije"
        Me.temp_nije.Size = New System.Drawing.Size(114, 23)
        Me.temp_nije.TabIndex = 111
        Me.temp_nije.Text = "ниже нормы"
        Me.temp_nije.UseVisualStyleBackColor = False
        '
        'temp_norma
        '
        Me.temp_norma.AutoSize = True
        Me.temp_norma.BackColor = System.Drawing.Color.Transparent
        Me.temp_norma.Checked = True
        Me.temp_norma.CheckState = System.Windows.Forms.CheckState.Checked
        Me.temp_norma.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.temp_norma.ForeColor = System.Drawing.Color.White
        Me.temp_norma.Location = New System.Drawing.Point(48, 92)
        Me.temp_norma.Name = "temp_norma"
        Me.temp_norma.Size = New System.Drawing.Size(69, 23)
        Me.temp_norma.TabIndex = 112
        Me.temp_norma.Text = "норма"
        Me.temp_norma.UseVisualStyleBackColor = False
        '
        'temp_vishe
        '
        Me.temp_vishe.AutoSize = True
        Me.temp_vishe.BackColor = System.Drawing.Color.Transparent
        Me.temp_vishe.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.temp_vishe.ForeColor = System.Drawing.Color.White
        Me.temp_vishe.Location = New System.Drawing.Point(48, 121)
        Me.temp_vishe.Name = "temp_vishe"
        Me.temp_vishe.Size = New System.Drawing.Size(113, 23)
        Me.temp_vishe.TabIndex = 113
        Me.temp_vishe.Text = "выше нормы"
        Me.temp_vishe.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(75, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 19)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Темп"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(277, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 19)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "Способ чтения"
        '
        'sposob_bukvi
        '
        Me.sposob_bukvi.AutoSize = True
        Me.sposob_bukvi.BackColor = System.Drawing.Color.Transparent
        Me.sposob_bukvi.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.sposob_bukvi.ForeColor = System.Drawing.Color.White
        Me.sposob_bukvi.Location = New System.Drawing.Point(233, 64)
        Me.sposob_bukvi.Name = "sposob_bukvi"
        Me.sposob_bukvi.Size = New System.Drawing.Size(68, 23)
        Me.sposob_bukvi.TabIndex = 116
        Me.sposob_bukvi.Text = "буквы"
        Me.sposob_bukvi.UseVisualStyleBackColor = False
        '
        'sposob_slogi
        '
        Me.sposob_slogi.AutoSize = True
        Me.sposob_slogi.BackColor = System.Drawing.Color.Transparent
        Me.sposob_slogi.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.sposob_slogi.ForeColor = System.Drawing.Color.White
        Me.sposob_slogi.Location = New System.Drawing.Point(356, 64)
        Me.sposob_slogi.Name = "sposob_slogi"
        Me.sposob_slogi.Size = New System.Drawing.Size(64, 23)
        Me.sposob_slogi.TabIndex = 117
        Me.sposob_slogi.Text = "слоги"
        Me.sposob_slogi.UseVisualStyleBackColor = False
        '
        'sposob_slogiislova
        '
        Me.sposob_slogiislova.AutoSize = True
        Me.sposob_slogiislova.BackColor = System.Drawing.Color.Transparent
        Me.sposob_slogiislova.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.sposob_slogiislova.ForeColor = System.Drawing.Color.White
        Me.sposob_slogiislova.Location = New System.Drawing.Point(233, 93)
        Me.sposob_slogiislova.Name = "sposob_slogiislova"
        Me.sposob_slogiislova.Size = New System.Drawing.Size(117, 23)
        Me.sposob_slogiislova.TabIndex = 118
        Me.sposob_slogiislova.Text = "слоги и слова"
        Me.sposob_slogiislova.UseVisualStyleBackColor = False
        '
        'sposob_slova
        '
        Me.sposob_slova.AutoSize = True
        Me.sposob_slova.BackColor = System.Drawing.Color.Transparent
        Me.sposob_slova.Checked = True
        Me.sposob_slova.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sposob_slova.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.sposob_slova.ForeColor = System.Drawing.Color.White
        Me.sposob_slova.Location = New System.Drawing.Point(356, 93)
        Me.sposob_slova.Name = "sposob_slova"
        Me.sposob_slova.Size = New System.Drawing.Size(109, 23)
        Me.sposob_slova.TabIndex = 119
        Me.sposob_slova.Text = "целые слова"
        Me.sposob_slova.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(205, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 19)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Ошибки"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(47, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 19)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Количество"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(232, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 19)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Виды ошибок"
        '
        'oshib_bez
        '
        Me.oshib_bez.AutoSize = True
        Me.oshib_bez.BackColor = System.Drawing.Color.Transparent
        Me.oshib_bez.Checked = True
        Me.oshib_bez.CheckState = System.Windows.Forms.CheckState.Checked
        Me.oshib_bez.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.oshib_bez.ForeColor = System.Drawing.Color.White
        Me.oshib_bez.Location = New System.Drawing.Point(51, 206)
        Me.oshib_bez.Name = "oshib_bez"
        Me.oshib_bez.Size = New System.Drawing.Size(104, 23)
        Me.oshib_bez.TabIndex = 123
        Me.oshib_bez.Text = "без ошибок"
        Me.oshib_bez.UseVisualStyleBackColor = False
        '
        'oshib_odin
        '
        Me.oshib_odin.AutoSize = True
        Me.oshib_odin.BackColor = System.Drawing.Color.Transparent
        Me.oshib_odin.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.oshib_odin.ForeColor = System.Drawing.Color.White
        Me.oshib_odin.Location = New System.Drawing.Point(51, 235)
        Me.oshib_odin.Name = "oshib_odin"
        Me.oshib_odin.Size = New System.Drawing.Size(104, 23)
        Me.oshib_odin.TabIndex = 124
        Me.oshib_odin.Text = "1-2 ошибки"
        Me.oshib_odin.UseVisualStyleBackColor = False
        '
        'oshib_bolee
        '
        Me.oshib_bolee.AutoSize = True
        Me.oshib_bolee.BackColor = System.Drawing.Color.Transparent
        Me.oshib_bolee.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.oshib_bolee.ForeColor = System.Drawing.Color.White
        Me.oshib_bolee.Location = New System.Drawing.Point(51, 264)
        Me.oshib_bolee.Name = "oshib_bolee"
        Me.oshib_bolee.Size = New System.Drawing.Size(89, 23)
        Me.oshib_bolee.TabIndex = 125
        Me.oshib_bolee.Text = "3 и более"
        Me.oshib_bolee.UseVisualStyleBackColor = False
        '
        'vid_zamenabykv
        '
        Me.vid_zamenabykv.AutoSize = True
        Me.vid_zamenabykv.BackColor = System.Drawing.Color.Transparent
        Me.vid_zamenabykv.Enabled = False
        Me.vid_zamenabykv.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.vid_zamenabykv.ForeColor = System.Drawing.Color.White
        Me.vid_zamenabykv.Location = New System.Drawing.Point(188, 200)
        Me.vid_zamenabykv.Name = "vid_zamenabykv"
        Me.vid_zamenabykv.Size = New System.Drawing.Size(116, 42)
        Me.vid_zamenabykv.TabIndex = 126
        Me.vid_zamenabykv.Text = "замена букв, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "слов"
        Me.vid_zamenabykv.UseVisualStyleBackColor = False
        '
        'vid_propysk
        '
        Me.vid_propysk.AutoSize = True
        Me.vid_propysk.BackColor = System.Drawing.Color.Transparent
        Me.vid_propysk.Enabled = False
        Me.vid_propysk.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.vid_propysk.ForeColor = System.Drawing.Color.White
        Me.vid_propysk.Location = New System.Drawing.Point(188, 245)
        Me.vid_propysk.Name = "vid_propysk"
        Me.vid_propysk.Size = New System.Drawing.Size(122, 42)
        Me.vid_propysk.TabIndex = 127
        Me.vid_propysk.Text = "пропуск букв, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "слов"
        Me.vid_propysk.UseVisualStyleBackColor = False
        '
        'vid_ydarenie
        '
        Me.vid_ydarenie.AutoSize = True
        Me.vid_ydarenie.BackColor = System.Drawing.Color.Transparent
        Me.vid_ydarenie.Enabled = False
        Me.vid_ydarenie.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.vid_ydarenie.ForeColor = System.Drawing.Color.White
        Me.vid_ydarenie.Location = New System.Drawing.Point(188, 293)
        Me.vid_ydarenie.Name = "vid_ydarenie"
        Me.vid_ydarenie.Size = New System.Drawing.Size(101, 23)
        Me.vid_ydarenie.TabIndex = 128
        Me.vid_ydarenie.Text = "в ударении"
        Me.vid_ydarenie.UseVisualStyleBackColor = False
        '
        'vid_okonchan
        '
        Me.vid_okonchan.AutoSize = True
        Me.vid_okonchan.BackColor = System.Drawing.Color.Transparent
        Me.vid_okonchan.Enabled = False
        Me.vid_okonchan.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.vid_okonchan.ForeColor = System.Drawing.Color.White
        Me.vid_okonchan.Location = New System.Drawing.Point(330, 206)
        Me.vid_okonchan.Name = "vid_okonchan"
        Me.vid_okonchan.Size = New System.Drawing.Size(109, 23)
        Me.vid_okonchan.TabIndex = 129
        Me.vid_okonchan.Text = "в окончании"
        Me.vid_okonchan.UseVisualStyleBackColor = False
        '
        'vid_poterya
        '
        Me.vid_poterya.AutoSize = True
        Me.vid_poterya.BackColor = System.Drawing.Color.Transparent
        Me.vid_poterya.Enabled = False
        Me.vid_poterya.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.vid_poterya.ForeColor = System.Drawing.Color.White
        Me.vid_poterya.Location = New System.Drawing.Point(330, 255)
        Me.vid_poterya.Name = "vid_poterya"
        Me.vid_poterya.Size = New System.Drawing.Size(132, 23)
        Me.vid_poterya.TabIndex = 130
        Me.vid_poterya.Text = "потеря строки"
        Me.vid_poterya.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(246, 330)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 19)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "Итоговая оценка"
        '
        'ozen
        '
        Me.ozen.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ozen.Location = New System.Drawing.Point(379, 326)
        Me.ozen.Name = "ozen"
        Me.ozen.Size = New System.Drawing.Size(63, 26)
        Me.ozen.TabIndex = 132
        Me.ozen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = My.Resources.Resources.save
        Me.PictureBox10.Location = New System.Drawing.Point(27, 318)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(111, 31)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 135
        Me.PictureBox10.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Image = My.Resources.Resources.window_close
        Me.PictureBox11.Location = New System.Drawing.Point(456, 14)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 137
        Me.PictureBox11.TabStop = False
        '
        'block_ozenki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.main_new_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(492, 372)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.ozen)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.vid_poterya)
        Me.Controls.Add(Me.vid_okonchan)
        Me.Controls.Add(Me.vid_ydarenie)
        Me.Controls.Add(Me.vid_propysk)
        Me.Controls.Add(Me.vid_zamenabykv)
        Me.Controls.Add(Me.oshib_bolee)
        Me.Controls.Add(Me.oshib_odin)
        Me.Controls.Add(Me.oshib_bez)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.sposob_slova)
        Me.Controls.Add(Me.sposob_slogiislova)
        Me.Controls.Add(Me.sposob_slogi)
        Me.Controls.Add(Me.sposob_bukvi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.temp_vishe)
        Me.Controls.Add(Me.temp_norma)
        Me.Controls.Add(Me.temp_nije)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "block_ozenki"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents temp_nije As System.Windows.Forms.CheckBox
    Friend WithEvents temp_norma As System.Windows.Forms.CheckBox
    Friend WithEvents temp_vishe As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sposob_bukvi As System.Windows.Forms.CheckBox
    Friend WithEvents sposob_slogi As System.Windows.Forms.CheckBox
    Friend WithEvents sposob_slogiislova As System.Windows.Forms.CheckBox
    Friend WithEvents sposob_slova As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents oshib_bez As System.Windows.Forms.CheckBox
    Friend WithEvents oshib_odin As System.Windows.Forms.CheckBox
    Friend WithEvents oshib_bolee As System.Windows.Forms.CheckBox
    Friend WithEvents vid_zamenabykv As System.Windows.Forms.CheckBox
    Friend WithEvents vid_propysk As System.Windows.Forms.CheckBox
    Friend WithEvents vid_ydarenie As System.Windows.Forms.CheckBox
    Friend WithEvents vid_okonchan As System.Windows.Forms.CheckBox
    Friend WithEvents vid_poterya As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ozen As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox

End Class
