Partial Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        bt_ban_27.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_27.Location = New System.Drawing.Point(119, 122)
        bt_ban_27.Name = "bt_ban_27"
        bt_ban_27.Size = New System.Drawing.Size(73, 71)
        bt_ban_27.TabIndex = 51
        bt_ban_27.UseVisualStyleBackColor = False
        '
        'bt_ban_28
        '
        bt_ban_28.BackColor = System.Drawing.Color.White
        bt_ban_28.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_28.Location = New System.Drawing.Point(227, 122)
        bt_ban_28.Name = "bt_ban_28"
        bt_ban_28.Size = New System.Drawing.Size(73, 71)
        bt_ban_28.TabIndex = 52
        bt_ban_28.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_25
        '
        lbl_name_ban_25.AutoSize = True
        lbl_name_ban_25.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_25.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_25.Location = New System.Drawing.Point(441, 80)
        lbl_name_ban_25.Name = "lbl_name_ban_25"
        lbl_name_ban_25.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_25.TabIndex = 53
        lbl_name_ban_25.Text = "Phòng 25"
        '
        'lbl_name_ban_26
        '
        lbl_name_ban_26.AutoSize = True
        lbl_name_ban_26.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_26.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_26.Location = New System.Drawing.Point(7, 196)
        lbl_name_ban_26.Name = "lbl_name_ban_26"
        lbl_name_ban_26.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_26.TabIndex = 54
        lbl_name_ban_26.Text = "Phòng 26"
        '
        'lbl_name_ban_27
        '
        lbl_name_ban_27.AutoSize = True
        lbl_name_ban_27.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_27.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_27.Location = New System.Drawing.Point(115, 196)
        lbl_name_ban_27.Name = "lbl_name_ban_27"
        lbl_name_ban_27.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_27.TabIndex = 55
        lbl_name_ban_27.Text = "Phòng 27"
        '
        'lbl_name_ban_28
        '
        lbl_name_ban_28.AutoSize = True
        lbl_name_ban_28.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_28.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_28.Location = New System.Drawing.Point(223, 196)
        lbl_name_ban_28.Name = "lbl_name_ban_28"
        lbl_name_ban_28.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_28.TabIndex = 56
        lbl_name_ban_28.Text = "Phòng 28"
        '
        'lbl_name_ban_36
        '
        lbl_name_ban_36.AutoSize = True
        lbl_name_ban_36.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_36.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_36.Location = New System.Drawing.Point(7, 428)
        lbl_name_ban_36.Name = "lbl_name_ban_36"
        lbl_name_ban_36.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_36.TabIndex = 72
        lbl_name_ban_36.Text = "Phòng 36"
        '
        'bt_ban_29
        '
        bt_ban_29.BackColor = System.Drawing.Color.White
        bt_ban_29.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_29.Location = New System.Drawing.Point(337, 122)
        bt_ban_29.Name = "bt_ban_29"
        bt_ban_29.Size = New System.Drawing.Size(73, 71)
        bt_ban_29.TabIndex = 57
        bt_ban_29.UseVisualStyleBackColor = False
        '
        'bt_ban_30
        '
        bt_ban_30.BackColor = System.Drawing.Color.White
        bt_ban_30.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_30.Location = New System.Drawing.Point(447, 122)
        bt_ban_30.Name = "bt_ban_30"
        bt_ban_30.Size = New System.Drawing.Size(73, 71)
        bt_ban_30.TabIndex = 58
        bt_ban_30.UseVisualStyleBackColor = False
        '
        'bt_ban_31
        '
        bt_ban_31.BackColor = System.Drawing.Color.White
        bt_ban_31.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_31.Location = New System.Drawing.Point(11, 238)
        bt_ban_31.Name = "bt_ban_31"
        bt_ban_31.Size = New System.Drawing.Size(73, 71)
        bt_ban_31.TabIndex = 59
        bt_ban_31.UseVisualStyleBackColor = False
        '
        'bt_ban_32
        '
        bt_ban_32.BackColor = System.Drawing.Color.White
        bt_ban_32.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_32.Location = New System.Drawing.Point(119, 238)
        bt_ban_32.Name = "bt_ban_32"
        bt_ban_32.Size = New System.Drawing.Size(73, 71)
        bt_ban_32.TabIndex = 60
        bt_ban_32.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_29
        '
        lbl_name_ban_29.AutoSize = True
        lbl_name_ban_29.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_29.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_29.Location = New System.Drawing.Point(333, 197)
        lbl_name_ban_29.Name = "lbl_name_ban_29"
        lbl_name_ban_29.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_29.TabIndex = 61
        lbl_name_ban_29.Text = "Phòng 29"
        '
        'lbl_name_ban_30
        '
        lbl_name_ban_30.AutoSize = True
        lbl_name_ban_30.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_30.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_30.Location = New System.Drawing.Point(443, 197)
        lbl_name_ban_30.Name = "lbl_name_ban_30"
        lbl_name_ban_30.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_30.TabIndex = 62
        lbl_name_ban_30.Text = "Phòng 30"
        '
        'lbl_name_ban_31
        '
        lbl_name_ban_31.AutoSize = True
        lbl_name_ban_31.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_31.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_31.Location = New System.Drawing.Point(7, 313)
        lbl_name_ban_31.Name = "lbl_name_ban_31"
        lbl_name_ban_31.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_31.TabIndex = 63
        lbl_name_ban_31.Text = "Phòng 31"
        '
        'lbl_name_ban_32
        '
        lbl_name_ban_32.AutoSize = True
        lbl_name_ban_32.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_32.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_32.Location = New System.Drawing.Point(115, 313)
        lbl_name_ban_32.Name = "lbl_name_ban_32"
        lbl_name_ban_32.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_32.TabIndex = 64
        lbl_name_ban_32.Text = "Phòng 32"
        '
        'bt_ban_33
        '
        bt_ban_33.BackColor = System.Drawing.Color.White
        bt_ban_33.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_33.Location = New System.Drawing.Point(227, 238)
        bt_ban_33.Name = "bt_ban_33"
        bt_ban_33.Size = New System.Drawing.Size(73, 71)
        bt_ban_33.TabIndex = 65
        bt_ban_33.UseVisualStyleBackColor = False
        '
        'bt_ban_34
        '
        bt_ban_34.BackColor = System.Drawing.Color.White
        bt_ban_34.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_34.Location = New System.Drawing.Point(337, 238)
        bt_ban_34.Name = "bt_ban_34"
        bt_ban_34.Size = New System.Drawing.Size(73, 71)
        bt_ban_34.TabIndex = 66
        bt_ban_34.UseVisualStyleBackColor = False
        '
        'bt_ban_35
        '
        bt_ban_35.BackColor = System.Drawing.Color.White
        bt_ban_35.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_35.Location = New System.Drawing.Point(445, 238)
        bt_ban_35.Name = "bt_ban_35"
        bt_ban_35.Size = New System.Drawing.Size(73, 71)
        bt_ban_35.TabIndex = 67
        bt_ban_35.UseVisualStyleBackColor = False
        '
        'bt_ban_36
        '
        bt_ban_36.BackColor = System.Drawing.Color.White
        bt_ban_36.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_36.Location = New System.Drawing.Point(11, 354)
        bt_ban_36.Name = "bt_ban_36"
        bt_ban_36.Size = New System.Drawing.Size(73, 71)
        bt_ban_36.TabIndex = 68
        bt_ban_36.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_33
        '
        lbl_name_ban_33.AutoSize = True
        lbl_name_ban_33.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_33.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_33.Location = New System.Drawing.Point(223, 312)
        lbl_name_ban_33.Name = "lbl_name_ban_33"
        lbl_name_ban_33.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_33.TabIndex = 69
        lbl_name_ban_33.Text = "Phòng 33"
        '
        'lbl_name_ban_40
        '
        lbl_name_ban_40.AutoSize = True
        lbl_name_ban_40.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_40.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_40.Location = New System.Drawing.Point(441, 428)
        lbl_name_ban_40.Name = "lbl_name_ban_40"
        lbl_name_ban_40.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_40.TabIndex = 80
        lbl_name_ban_40.Text = "Phòng 40"
        '
        'lbl_name_ban_34
        '
        lbl_name_ban_34.AutoSize = True
        lbl_name_ban_34.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_34.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_34.Location = New System.Drawing.Point(333, 312)
        lbl_name_ban_34.Name = "lbl_name_ban_34"
        lbl_name_ban_34.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_34.TabIndex = 70
        lbl_name_ban_34.Text = "Phòng 34"
        '
        'lbl_name_ban_39
        '
        lbl_name_ban_39.AutoSize = True
        lbl_name_ban_39.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_39.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_39.Location = New System.Drawing.Point(333, 428)
        lbl_name_ban_39.Name = "lbl_name_ban_39"
        lbl_name_ban_39.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_39.TabIndex = 79
        lbl_name_ban_39.Text = "Phòng 39"
        '
        'lbl_name_ban_35
        '
        lbl_name_ban_35.AutoSize = True
        lbl_name_ban_35.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_35.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_35.Location = New System.Drawing.Point(441, 312)
        lbl_name_ban_35.Name = "lbl_name_ban_35"
        lbl_name_ban_35.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_35.TabIndex = 71
        lbl_name_ban_35.Text = "Phòng 35"
        '
        'lbl_name_ban_38
        '
        lbl_name_ban_38.AutoSize = True
        lbl_name_ban_38.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_38.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_38.Location = New System.Drawing.Point(225, 428)
        lbl_name_ban_38.Name = "lbl_name_ban_38"
        lbl_name_ban_38.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_38.TabIndex = 78
        lbl_name_ban_38.Text = "Phòng 38"
        '
        'bt_ban_38
        '
        bt_ban_38.BackColor = System.Drawing.Color.White
        bt_ban_38.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_38.Location = New System.Drawing.Point(229, 354)
        bt_ban_38.Name = "bt_ban_38"
        bt_ban_38.Size = New System.Drawing.Size(73, 71)
        bt_ban_38.TabIndex = 74
        bt_ban_38.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_37
        '
        lbl_name_ban_37.AutoSize = True
        lbl_name_ban_37.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_37.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_37.Location = New System.Drawing.Point(115, 428)
        lbl_name_ban_37.Name = "lbl_name_ban_37"
        lbl_name_ban_37.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_37.TabIndex = 77
        lbl_name_ban_37.Text = "Phòng 37"
        '
        'bt_ban_37
        '
        bt_ban_37.BackColor = System.Drawing.Color.White
        bt_ban_37.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_37.Location = New System.Drawing.Point(119, 354)
        bt_ban_37.Name = "bt_ban_37"
        bt_ban_37.Size = New System.Drawing.Size(73, 71)
        bt_ban_37.TabIndex = 73
        bt_ban_37.UseVisualStyleBackColor = False
        '
        'bt_ban_40
        '
        bt_ban_40.BackColor = System.Drawing.Color.White
        bt_ban_40.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_40.Location = New System.Drawing.Point(445, 354)
        bt_ban_40.Name = "bt_ban_40"
        bt_ban_40.Size = New System.Drawing.Size(73, 71)
        bt_ban_40.TabIndex = 76
        bt_ban_40.UseVisualStyleBackColor = False
        '
        'bt_ban_39
        '
        bt_ban_39.BackColor = System.Drawing.Color.White
        bt_ban_39.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_39.Location = New System.Drawing.Point(337, 354)
        bt_ban_39.Name = "bt_ban_39"
        bt_ban_39.Size = New System.Drawing.Size(73, 71)
        bt_ban_39.TabIndex = 75
        bt_ban_39.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        TabPage7.Controls.Add(lbl_name_ban_60)
        TabPage7.Controls.Add(lbl_name_ban_59)
        TabPage7.Controls.Add(lbl_name_ban_58)
        TabPage7.Controls.Add(lbl_name_ban_57)
        TabPage7.Controls.Add(lbl_name_ban_56)
        TabPage7.Controls.Add(lbl_name_ban_55)
        TabPage7.Controls.Add(bt_ban_60)
        TabPage7.Controls.Add(bt_ban_59)
        TabPage7.Controls.Add(bt_ban_58)
        TabPage7.Controls.Add(bt_ban_57)
        TabPage7.Controls.Add(bt_ban_56)
        TabPage7.Controls.Add(bt_ban_55)
        TabPage7.Controls.Add(bt_ban_41)
        TabPage7.Controls.Add(Label6)
        TabPage7.Controls.Add(bt_ban_42)
        TabPage7.Controls.Add(lbl_name_ban_54)
        TabPage7.Controls.Add(bt_ban_43)
        TabPage7.Controls.Add(lbl_name_ban_53)
        TabPage7.Controls.Add(bt_ban_44)
        TabPage7.Controls.Add(bt_ban_54)
        TabPage7.Controls.Add(lbl_name_ban_41)
        TabPage7.Controls.Add(bt_ban_53)
        TabPage7.Controls.Add(lbl_name_ban_42)
        TabPage7.Controls.Add(lbl_name_ban_52)
        TabPage7.Controls.Add(lbl_name_ban_43)
        TabPage7.Controls.Add(lbl_name_ban_51)
        TabPage7.Controls.Add(lbl_name_ban_44)
        TabPage7.Controls.Add(lbl_name_ban_50)
        TabPage7.Controls.Add(bt_ban_45)
        TabPage7.Controls.Add(lbl_name_ban_49)
        TabPage7.Controls.Add(bt_ban_46)
        TabPage7.Controls.Add(bt_ban_52)
        TabPage7.Controls.Add(bt_ban_47)
        TabPage7.Controls.Add(bt_ban_51)
        TabPage7.Controls.Add(bt_ban_48)
        TabPage7.Controls.Add(bt_ban_50)
        TabPage7.Controls.Add(lbl_name_ban_45)
        TabPage7.Controls.Add(bt_ban_49)
        TabPage7.Controls.Add(lbl_name_ban_46)
        TabPage7.Controls.Add(lbl_name_ban_48)
        TabPage7.Controls.Add(lbl_name_ban_47)
        TabPage7.Location = New System.Drawing.Point(4, 52)
        TabPage7.Name = "TabPage7"
        TabPage7.Padding = New System.Windows.Forms.Padding(3)
        TabPage7.Size = New System.Drawing.Size(543, 523)
        TabPage7.TabIndex = 2
        TabPage7.Text = "  Khu 03  "
        TabPage7.UseVisualStyleBackColor = True
        '
        'lbl_name_ban_60
        '
        lbl_name_ban_60.AutoSize = True
        lbl_name_ban_60.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_60.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_60.Location = New System.Drawing.Point(441, 428)
        lbl_name_ban_60.Name = "lbl_name_ban_60"
        lbl_name_ban_60.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_60.TabIndex = 123
        lbl_name_ban_60.Text = "Phòng 60"
        '
        'lbl_name_ban_59
        '
        lbl_name_ban_59.AutoSize = True
        lbl_name_ban_59.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_59.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_59.Location = New System.Drawing.Point(333, 428)
        lbl_name_ban_59.Name = "lbl_name_ban_59"
        lbl_name_ban_59.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_59.TabIndex = 122
        lbl_name_ban_59.Text = "Phòng 59"
        '
        'lbl_name_ban_58
        '
        lbl_name_ban_58.AutoSize = True
        lbl_name_ban_58.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_58.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_58.Location = New System.Drawing.Point(225, 428)
        lbl_name_ban_58.Name = "lbl_name_ban_58"
        lbl_name_ban_58.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_58.TabIndex = 121
        lbl_name_ban_58.Text = "Phòng 58"
        '
        'lbl_name_ban_57
        '
        lbl_name_ban_57.AutoSize = True
        lbl_name_ban_57.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_57.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_57.Location = New System.Drawing.Point(115, 428)
        lbl_name_ban_57.Name = "lbl_name_ban_57"
        lbl_name_ban_57.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_57.TabIndex = 120
        lbl_name_ban_57.Text = "Phòng 57"
        '
        'lbl_name_ban_56
        '
        lbl_name_ban_56.AutoSize = True
        lbl_name_ban_56.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_56.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_56.Location = New System.Drawing.Point(7, 428)
        lbl_name_ban_56.Name = "lbl_name_ban_56"
        lbl_name_ban_56.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_56.TabIndex = 119
        lbl_name_ban_56.Text = "Phòng 56"
        '
        'lbl_name_ban_55
        '
        lbl_name_ban_55.AutoSize = True
        lbl_name_ban_55.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_55.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_55.Location = New System.Drawing.Point(441, 312)
        lbl_name_ban_55.Name = "lbl_name_ban_55"
        lbl_name_ban_55.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_55.TabIndex = 118
        lbl_name_ban_55.Text = "Phòng 55"
        '
        'bt_ban_60
        '
        bt_ban_60.BackColor = System.Drawing.Color.White
        bt_ban_60.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_60.Location = New System.Drawing.Point(445, 354)
        bt_ban_60.Name = "bt_ban_60"
        bt_ban_60.Size = New System.Drawing.Size(73, 71)
        bt_ban_60.TabIndex = 117
        bt_ban_60.UseVisualStyleBackColor = False
        '
        'bt_ban_59
        '
        bt_ban_59.BackColor = System.Drawing.Color.White
        bt_ban_59.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_59.Location = New System.Drawing.Point(337, 354)
        bt_ban_59.Name = "bt_ban_59"
        bt_ban_59.Size = New System.Drawing.Size(73, 71)
        bt_ban_59.TabIndex = 116
        bt_ban_59.UseVisualStyleBackColor = False
        '
        'bt_ban_58
        '
        bt_ban_58.BackColor = System.Drawing.Color.White
        bt_ban_58.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_58.Location = New System.Drawing.Point(229, 354)
        bt_ban_58.Name = "bt_ban_58"
        bt_ban_58.Size = New System.Drawing.Size(73, 71)
        bt_ban_58.TabIndex = 115
        bt_ban_58.UseVisualStyleBackColor = False
        '
        'bt_ban_57
        '
        bt_ban_57.BackColor = System.Drawing.Color.White
        bt_ban_57.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_57.Location = New System.Drawing.Point(119, 354)
        bt_ban_57.Name = "bt_ban_57"
        bt_ban_57.Size = New System.Drawing.Size(73, 71)
        bt_ban_57.TabIndex = 114
        bt_ban_57.UseVisualStyleBackColor = False
        '
        'bt_ban_56
        '
        bt_ban_56.BackColor = System.Drawing.Color.White
        bt_ban_56.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_56.Location = New System.Drawing.Point(11, 354)
        bt_ban_56.Name = "bt_ban_56"
        bt_ban_56.Size = New System.Drawing.Size(73, 71)
        bt_ban_56.TabIndex = 113
        bt_ban_56.UseVisualStyleBackColor = False
        '
        'bt_ban_55
        '
        bt_ban_55.BackColor = System.Drawing.Color.White
        bt_ban_55.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_55.Location = New System.Drawing.Point(445, 238)
        bt_ban_55.Name = "bt_ban_55"
        bt_ban_55.Size = New System.Drawing.Size(73, 71)
        bt_ban_55.TabIndex = 112
        bt_ban_55.UseVisualStyleBackColor = False
        '
        'bt_ban_41
        '
        bt_ban_41.BackColor = System.Drawing.Color.White
        bt_ban_41.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_41.Location = New System.Drawing.Point(11, 6)
        bt_ban_41.Name = "bt_ban_41"
        bt_ban_41.Size = New System.Drawing.Size(73, 71)
        bt_ban_41.TabIndex = 81
        bt_ban_41.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.Black
        Label6.Location = New System.Drawing.Point(189, 670)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(93, 22)
        Label6.TabIndex = 111
        Label6.Text = "i_Bottom"
        Label6.Visible = False
        '
        'bt_ban_42
        '
        bt_ban_42.BackColor = System.Drawing.Color.White
        bt_ban_42.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_42.Location = New System.Drawing.Point(121, 6)
        bt_ban_42.Name = "bt_ban_42"
        bt_ban_42.Size = New System.Drawing.Size(73, 71)
        bt_ban_42.TabIndex = 82
        bt_ban_42.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_54
        '
        lbl_name_ban_54.AutoSize = True
        lbl_name_ban_54.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_54.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_54.Location = New System.Drawing.Point(333, 312)
        lbl_name_ban_54.Name = "lbl_name_ban_54"
        lbl_name_ban_54.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_54.TabIndex = 110
        lbl_name_ban_54.Text = "Phòng 54"
        '
        'bt_ban_43
        '
        bt_ban_43.BackColor = System.Drawing.Color.White
        bt_ban_43.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_43.Location = New System.Drawing.Point(229, 6)
        bt_ban_43.Name = "bt_ban_43"
        bt_ban_43.Size = New System.Drawing.Size(73, 71)
        bt_ban_43.TabIndex = 83
        bt_ban_43.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_53
        '
        lbl_name_ban_53.AutoSize = True
        lbl_name_ban_53.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_53.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_53.Location = New System.Drawing.Point(223, 312)
        lbl_name_ban_53.Name = "lbl_name_ban_53"
        lbl_name_ban_53.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_53.TabIndex = 109
        lbl_name_ban_53.Text = "Phòng 53"
        '
        'bt_ban_44
        '
        bt_ban_44.BackColor = System.Drawing.Color.White
        bt_ban_44.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_44.Location = New System.Drawing.Point(337, 6)
        bt_ban_44.Name = "bt_ban_44"
        bt_ban_44.Size = New System.Drawing.Size(73, 71)
        bt_ban_44.TabIndex = 84
        bt_ban_44.UseVisualStyleBackColor = False
        '
        'bt_ban_54
        '
        bt_ban_54.BackColor = System.Drawing.Color.White
        bt_ban_54.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_54.Location = New System.Drawing.Point(337, 238)
        bt_ban_54.Name = "bt_ban_54"
        bt_ban_54.Size = New System.Drawing.Size(73, 71)
        bt_ban_54.TabIndex = 106
        bt_ban_54.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_41
        '
        lbl_name_ban_41.AutoSize = True
        lbl_name_ban_41.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_41.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_41.Location = New System.Drawing.Point(7, 79)
        lbl_name_ban_41.Name = "lbl_name_ban_41"
        lbl_name_ban_41.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_41.TabIndex = 85
        lbl_name_ban_41.Text = "Phòng 41"
        '
        'bt_ban_53
        '
        bt_ban_53.BackColor = System.Drawing.Color.White
        bt_ban_53.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_53.Location = New System.Drawing.Point(227, 238)
        bt_ban_53.Name = "bt_ban_53"
        bt_ban_53.Size = New System.Drawing.Size(73, 71)
        bt_ban_53.TabIndex = 105
        bt_ban_53.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_42
        '
        lbl_name_ban_42.AutoSize = True
        lbl_name_ban_42.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_42.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_42.Location = New System.Drawing.Point(117, 79)
        lbl_name_ban_42.Name = "lbl_name_ban_42"
        lbl_name_ban_42.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_42.TabIndex = 86
        lbl_name_ban_42.Text = "Phòng 42"
        '
        'lbl_name_ban_52
        '
        lbl_name_ban_52.AutoSize = True
        lbl_name_ban_52.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_52.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_52.Location = New System.Drawing.Point(115, 313)
        lbl_name_ban_52.Name = "lbl_name_ban_52"
        lbl_name_ban_52.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_52.TabIndex = 104
        lbl_name_ban_52.Text = "Phòng 52"
        '
        'lbl_name_ban_43
        '
        lbl_name_ban_43.AutoSize = True
        lbl_name_ban_43.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_43.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_43.Location = New System.Drawing.Point(225, 79)
        lbl_name_ban_43.Name = "lbl_name_ban_43"
        lbl_name_ban_43.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_43.TabIndex = 87
        lbl_name_ban_43.Text = "Phòng 43"
        '
        'lbl_name_ban_51
        '
        lbl_name_ban_51.AutoSize = True
        lbl_name_ban_51.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_51.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_51.Location = New System.Drawing.Point(7, 313)
        lbl_name_ban_51.Name = "lbl_name_ban_51"
        lbl_name_ban_51.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_51.TabIndex = 103
        lbl_name_ban_51.Text = "Phòng 51"
        '
        'lbl_name_ban_44
        '
        lbl_name_ban_44.AutoSize = True
        lbl_name_ban_44.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_44.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_44.Location = New System.Drawing.Point(333, 79)
        lbl_name_ban_44.Name = "lbl_name_ban_44"
        lbl_name_ban_44.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_44.TabIndex = 88
        lbl_name_ban_44.Text = "Phòng 44"
        '
        'lbl_name_ban_50
        '
        lbl_name_ban_50.AutoSize = True
        lbl_name_ban_50.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_50.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_50.Location = New System.Drawing.Point(443, 197)
        lbl_name_ban_50.Name = "lbl_name_ban_50"
        lbl_name_ban_50.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_50.TabIndex = 102
        lbl_name_ban_50.Text = "Phòng 50"
        '
        'bt_ban_45
        '
        bt_ban_45.BackColor = System.Drawing.Color.White
        bt_ban_45.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_45.Location = New System.Drawing.Point(445, 6)
        bt_ban_45.Name = "bt_ban_45"
        bt_ban_45.Size = New System.Drawing.Size(73, 71)
        bt_ban_45.TabIndex = 89
        bt_ban_45.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_49
        '
        lbl_name_ban_49.AutoSize = True
        lbl_name_ban_49.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_49.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_49.Location = New System.Drawing.Point(333, 197)
        lbl_name_ban_49.Name = "lbl_name_ban_49"
        lbl_name_ban_49.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_49.TabIndex = 101
        lbl_name_ban_49.Text = "Phòng 49"
        '
        'bt_ban_46
        '
        bt_ban_46.BackColor = System.Drawing.Color.White
        bt_ban_46.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_46.Location = New System.Drawing.Point(11, 122)
        bt_ban_46.Name = "bt_ban_46"
        bt_ban_46.Size = New System.Drawing.Size(73, 71)
        bt_ban_46.TabIndex = 90
        bt_ban_46.UseVisualStyleBackColor = False
        '
        'bt_ban_52
        '
        bt_ban_52.BackColor = System.Drawing.Color.White
        bt_ban_52.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_52.Location = New System.Drawing.Point(119, 238)
        bt_ban_52.Name = "bt_ban_52"
        bt_ban_52.Size = New System.Drawing.Size(73, 71)
        bt_ban_52.TabIndex = 100
        bt_ban_52.UseVisualStyleBackColor = False
        '
        'bt_ban_47
        '
        bt_ban_47.BackColor = System.Drawing.Color.White
        bt_ban_47.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_47.Location = New System.Drawing.Point(119, 122)
        bt_ban_47.Name = "bt_ban_47"
        bt_ban_47.Size = New System.Drawing.Size(73, 71)
        bt_ban_47.TabIndex = 91
        bt_ban_47.UseVisualStyleBackColor = False
        '
        'bt_ban_51
        '
        bt_ban_51.BackColor = System.Drawing.Color.White
        bt_ban_51.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_51.Location = New System.Drawing.Point(11, 238)
        bt_ban_51.Name = "bt_ban_51"
        bt_ban_51.Size = New System.Drawing.Size(73, 71)
        bt_ban_51.TabIndex = 99
        bt_ban_51.UseVisualStyleBackColor = False
        '
        'bt_ban_48
        '
        bt_ban_48.BackColor = System.Drawing.Color.White
        bt_ban_48.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_48.Location = New System.Drawing.Point(227, 122)
        bt_ban_48.Name = "bt_ban_48"
        bt_ban_48.Size = New System.Drawing.Size(73, 71)
        bt_ban_48.TabIndex = 92
        bt_ban_48.UseVisualStyleBackColor = False
        '
        'bt_ban_50
        '
        bt_ban_50.BackColor = System.Drawing.Color.White
        bt_ban_50.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_50.Location = New System.Drawing.Point(447, 122)
        bt_ban_50.Name = "bt_ban_50"
        bt_ban_50.Size = New System.Drawing.Size(73, 71)
        bt_ban_50.TabIndex = 98
        bt_ban_50.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_45
        '
        lbl_name_ban_45.AutoSize = True
        lbl_name_ban_45.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_45.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_45.Location = New System.Drawing.Point(441, 80)
        lbl_name_ban_45.Name = "lbl_name_ban_45"
        lbl_name_ban_45.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_45.TabIndex = 93
        lbl_name_ban_45.Text = "Phòng 45"
        '
        'bt_ban_49
        '
        bt_ban_49.BackColor = System.Drawing.Color.White
        bt_ban_49.BackgroundImage = Global.Phan_mem_ban_ao_quan.My.Resources.Resources.bandong
        bt_ban_49.Location = New System.Drawing.Point(337, 122)
        bt_ban_49.Name = "bt_ban_49"
        bt_ban_49.Size = New System.Drawing.Size(73, 71)
        bt_ban_49.TabIndex = 97
        bt_ban_49.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_46
        '
        lbl_name_ban_46.AutoSize = True
        lbl_name_ban_46.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_46.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_46.Location = New System.Drawing.Point(7, 196)
        lbl_name_ban_46.Name = "lbl_name_ban_46"
        lbl_name_ban_46.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_46.TabIndex = 94
        lbl_name_ban_46.Text = "Phòng 46"
        '
        'lbl_name_ban_48
        '
        lbl_name_ban_48.AutoSize = True
        lbl_name_ban_48.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_48.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_48.Location = New System.Drawing.Point(223, 196)
        lbl_name_ban_48.Name = "lbl_name_ban_48"
        lbl_name_ban_48.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_48.TabIndex = 96
        lbl_name_ban_48.Text = "Phòng 48"
        '
        'lbl_name_ban_47
        '
        lbl_name_ban_47.AutoSize = True
        lbl_name_ban_47.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_name_ban_47.ForeColor = System.Drawing.Color.Black
        lbl_name_ban_47.Location = New System.Drawing.Point(115, 196)
        lbl_name_ban_47.Name = "lbl_name_ban_47"
        lbl_name_ban_47.Size = New System.Drawing.Size(98, 22)
        lbl_name_ban_47.TabIndex = 95
        lbl_name_ban_47.Text = "Phòng 47"
        '
        'TabPage4
        '
        TabPage4.Controls.Add(Panel2)
        TabPage4.Controls.Add(Panel3)
        TabPage4.Location = New System.Drawing.Point(4, 31)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New System.Windows.Forms.Padding(3)
        TabPage4.Size = New System.Drawing.Size(1022, 593)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Chi tiết phòng"
        TabPage4.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Panel2.AutoScroll = True
        Panel2.Controls.Add(GroupBox3)
        Panel2.Controls.Add(GroupBox2)
        Panel2.Location = New System.Drawing.Point(483, -12)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(533, 599)
        Panel2.TabIndex = 25
        '
        'GroupBox3
        '
        GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox3.Controls.Add(grv_menu)
        GroupBox3.Controls.Add(grv_menu_nhom)
        GroupBox3.Controls.Add(grv_menu_nhom_load)
        GroupBox3.Controls.Add(grv_menu_load)
        GroupBox3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.Location = New System.Drawing.Point(6, 131)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(518, 465)
        GroupBox3.TabIndex = 2
        GroupBox3.TabStop = False
        GroupBox3.Text = "Menu"
        '
        'grv_menu
        '
        grv_menu.AllowUserToAddRows = False
        grv_menu.AllowUserToDeleteRows = False
        grv_menu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        grv_menu.BackgroundColor = System.Drawing.Color.White
        grv_menu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grv_menu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn16, DataGridViewTextBoxColumn17, DataGridViewTextBoxColumn18, Column30, Column31, DataGridViewTextBoxColumn19, DataGridViewTextBoxColumn20, Column32, DataGridViewTextBoxColumn21, Column20, Column36})
        grv_menu.Location = New System.Drawing.Point(6, 25)
        grv_menu.Name = "grv_menu"
        grv_menu.ReadOnly = True
        grv_menu.RowHeadersVisible = False
        grv_menu.Size = New System.Drawing.Size(304, 434)
        grv_menu.TabIndex = 1
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewTextBoxColumn16.HeaderText = "Ms"
        DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        DataGridViewTextBoxColumn16.ReadOnly = True
        DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewTextBoxColumn17.HeaderText = "Sản phẩm dịch vụ"
        DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        DataGridViewTextBoxColumn17.ReadOnly = True
        DataGridViewTextBoxColumn17.Width = 180
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewTextBoxColumn18.HeaderText = "Ảnh"
        DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        DataGridViewTextBoxColumn18.ReadOnly = True
        DataGridViewTextBoxColumn18.Visible = False
        '
        'Column30
        '
        Column30.HeaderText = "Mã hàng"
        Column30.Name = "Column30"
        Column30.ReadOnly = True
        Column30.Visible = False
        '
        'Column31
        '
        Column31.HeaderText = "Mã"
        Column31.Name = "Column31"
        Column31.ReadOnly = True
        Column31.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewTextBoxColumn19.HeaderText = "ĐVT"
        DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        DataGridViewTextBoxColumn19.ReadOnly = True
        DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewTextBoxColumn20.HeaderText = "Giá"
        DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        DataGridViewTextBoxColumn20.ReadOnly = True
        DataGridViewTextBoxColumn20.Width = 80
        '
        'Column32
        '
        Column32.HeaderText = "Giá sỉ"
        Column32.Name = "Column32"
        Column32.ReadOnly = True
        Column32.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewTextBoxColumn21.HeaderText = "S.lượng"
        DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        DataGridViewTextBoxColumn21.ReadOnly = True
        DataGridViewTextBoxColumn21.Visible = False
        DataGridViewTextBoxColumn21.Width = 70
        '
        'Column20
        '
        Column20.HeaderText = "CT"
        Column20.Name = "Column20"
        Column20.ReadOnly = True
        Column20.Visible = False
        '
        'Column36
        '
        Column36.HeaderText = "name2"
        Column36.Name = "Column36"
        Column36.ReadOnly = True
        Column36.Visible = False
        '
        'grv_menu_nhom
        '
        grv_menu_nhom.AllowUserToAddRows = False
        grv_menu_nhom.AllowUserToDeleteRows = False
        grv_menu_nhom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        grv_menu_nhom.BackgroundColor = System.Drawing.Color.White
        grv_menu_nhom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grv_menu_nhom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn14, DataGridViewTextBoxColumn15})
        grv_menu_nhom.Location = New System.Drawing.Point(328, 25)
        grv_menu_nhom.Name = "grv_menu_nhom"
        grv_menu_nhom.ReadOnly = True
        grv_menu_nhom.RowHeadersVisible = False
        grv_menu_nhom.Size = New System.Drawing.Size(181, 434)
        grv_menu_nhom.TabIndex = 3
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewTextBoxColumn14.HeaderText = "Ms"
        DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        DataGridViewTextBoxColumn14.ReadOnly = True
        DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewTextBoxColumn15.HeaderText = "Nhóm menu danh mục"
        DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        DataGridViewTextBoxColumn15.ReadOnly = True
        DataGridViewTextBoxColumn15.Width = 250
        '
        'grv_menu_nhom_load
        '
        grv_menu_nhom_load.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grv_menu_nhom_load.Location = New System.Drawing.Point(42, 127)
        grv_menu_nhom_load.Name = "grv_menu_nhom_load"
        grv_menu_nhom_load.Size = New System.Drawing.Size(240, 23)
        grv_menu_nhom_load.TabIndex = 2
        grv_menu_nhom_load.Visible = False
        '
        'grv_menu_load
        '
        grv_menu_load.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grv_menu_load.Location = New System.Drawing.Point(42, 93)
        grv_menu_load.Name = "grv_menu_load"
        grv_menu_load.Size = New System.Drawing.Size(240, 23)
        grv_menu_load.TabIndex = 0
        grv_menu_load.Visible = False
        '
        'GroupBox2
        '
        GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox2.Controls.Add(bt_ve_qlphong)
        GroupBox2.Controls.Add(gr_ds_khach)
        GroupBox2.Controls.Add(cb_langue)
        GroupBox2.Controls.Add(PictureBox1)
        GroupBox2.Controls.Add(lbl_mon_chon_add)
        GroupBox2.Controls.Add(bt_add_mon)
        GroupBox2.Controls.Add(lbl_ms_mon_chon_ban)
        GroupBox2.Controls.Add(lbl_banchon2)
        GroupBox2.Controls.Add(lbl_ms_mon_chon)
        GroupBox2.Controls.Add(lbl_ms_dong_menu_chon)
        GroupBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.Location = New System.Drawing.Point(6, 7)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(518, 121)
        GroupBox2.TabIndex = 1
        GroupBox2.TabStop = False
        '
        'bt_ve_qlphong
        '
        bt_ve_qlphong.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        bt_ve_qlphong.Location = New System.Drawing.Point(6, 13)
        bt_ve_qlphong.Name = "bt_ve_qlphong"
        bt_ve_qlphong.Size = New System.Drawing.Size(304, 63)
        bt_ve_qlphong.TabIndex = 25
        bt_ve_qlphong.Text = "<= Tab Quản Lý Phòng"
        bt_ve_qlphong.UseVisualStyleBackColor = True
        '
        'gr_ds_khach
        '
        gr_ds_khach.AllowUserToAddRows = False
        gr_ds_khach.AllowUserToDeleteRows = False
        gr_ds_khach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        gr_ds_khach.BackgroundColor = System.Drawing.Color.White
        gr_ds_khach.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        gr_ds_khach.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn33, DataGridViewTextBoxColumn35})

    End Sub

End Class
