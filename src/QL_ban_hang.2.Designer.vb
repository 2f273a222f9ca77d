Partial Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'gr_nl_nhom
        '
        Me.gr_nl_nhom.Size = New System.Drawing.Size(264, 581)
        Me.gr_nl_nhom.TabIndex = 6
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Tên nhóm nguyên liệu"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Width = 240
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lbl_name_nhom_kho)
        Me.TabPage1.Controls.Add(Me.lbl_ms_nhom_kho)
        Me.TabPage1.Controls.Add(Me.lbl_name_nhom)
        Me.TabPage1.Controls.Add(Me.lbl_ms_kh)
        Me.TabPage1.Controls.Add(Me.lbl_ms_nhom)
        Me.TabPage1.Controls.Add(Me.grv_menu_kho)
        Me.TabPage1.Controls.Add(Me.grv_menu_nhom_kho)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1022, 593)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SP dịch vụ"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbl_name_nhom_kho
        '
        Me.lbl_name_nhom_kho.AutoSize = True
        Me.lbl_name_nhom_kho.Location = New System.Drawing.Point(135, 67)
        Me.lbl_name_nhom_kho.Name = "lbl_name_nhom_kho"
        Me.lbl_name_nhom_kho.Size = New System.Drawing.Size(29, 18)
        Me.lbl_name_nhom_kho.TabIndex = 15
        Me.lbl_name_nhom_kho.Text = "ms"
        Me.lbl_name_nhom_kho.Visible = False
        '
        'lbl_ms_nhom_kho
        '
        Me.lbl_ms_nhom_kho.AutoSize = True
        Me.lbl_ms_nhom_kho.Location = New System.Drawing.Point(65, 67)
        Me.lbl_ms_nhom_kho.Name = "lbl_ms_nhom_kho"
        Me.lbl_ms_nhom_kho.Size = New System.Drawing.Size(29, 18)
        Me.lbl_ms_nhom_kho.TabIndex = 14
        Me.lbl_ms_nhom_kho.Text = "ms"
        Me.lbl_ms_nhom_kho.Visible = False
        '
        'lbl_name_nhom
        '
        Me.lbl_name_nhom.AutoSize = True
        Me.lbl_name_nhom.Location = New System.Drawing.Point(135, 35)
        Me.lbl_name_nhom.Name = "lbl_name_nhom"
        Me.lbl_name_nhom.Size = New System.Drawing.Size(29, 18)
        Me.lbl_name_nhom.TabIndex = 13
        Me.lbl_name_nhom.Text = "ms"
        Me.lbl_name_nhom.Visible = False
        '
        'lbl_ms_kh
        '
        Me.lbl_ms_kh.AutoSize = True
        Me.lbl_ms_kh.Location = New System.Drawing.Point(100, 35)
        Me.lbl_ms_kh.Name = "lbl_ms_kh"
        Me.lbl_ms_kh.Size = New System.Drawing.Size(29, 18)
        Me.lbl_ms_kh.TabIndex = 12
        Me.lbl_ms_kh.Text = "ms"
        Me.lbl_ms_kh.Visible = False
        '
        'lbl_ms_nhom
        '
        Me.lbl_ms_nhom.AutoSize = True
        Me.lbl_ms_nhom.Location = New System.Drawing.Point(65, 35)
        Me.lbl_ms_nhom.Name = "lbl_ms_nhom"
        Me.lbl_ms_nhom.Size = New System.Drawing.Size(29, 18)
        Me.lbl_ms_nhom.TabIndex = 11
        Me.lbl_ms_nhom.Text = "ms"
        Me.lbl_ms_nhom.Visible = False
        '
        'grv_menu_kho
        '
        Me.grv_menu_kho.AllowUserToAddRows = False
        Me.grv_menu_kho.AllowUserToDeleteRows = False
        Me.grv_menu_kho.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grv_menu_kho.BackgroundColor = System.Drawing.Color.White
        Me.grv_menu_kho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_menu_kho.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column21, Me.Column6, Me.Column16})
        Me.grv_menu_kho.Location = New System.Drawing.Point(285, 6)
        Me.grv_menu_kho.Name = "grv_menu_kho"
        Me.grv_menu_kho.ReadOnly = True
        Me.grv_menu_kho.RowHeadersVisible = False
        Me.grv_menu_kho.Size = New System.Drawing.Size(731, 581)
        Me.grv_menu_kho.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "SP dịch vụ"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 240
        '
        'Column1
        '
        Me.Column1.HeaderText = "Ảnh"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 90
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mã SP DV"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "Mã vạch"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "ĐVT"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Giá"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'Column21
        '
        Me.Column21.HeaderText = "Giá KM"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "S.Lượng"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.HeaderText = "Nhóm"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'grv_menu_nhom_kho
        '
        Me.grv_menu_nhom_kho.AllowUserToAddRows = False
        Me.grv_menu_nhom_kho.AllowUserToDeleteRows = False
        Me.grv_menu_nhom_kho.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grv_menu_nhom_kho.BackgroundColor = System.Drawing.Color.White
        Me.grv_menu_nhom_kho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_menu_nhom_kho.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13})
        Me.grv_menu_nhom_kho.Location = New System.Drawing.Point(6, 6)
        Me.grv_menu_nhom_kho.Name = "grv_menu_nhom_kho"
        Me.grv_menu_nhom_kho.ReadOnly = True
        Me.grv_menu_nhom_kho.RowHeadersVisible = False
        Me.grv_menu_nhom_kho.Size = New System.Drawing.Size(264, 581)
        Me.grv_menu_nhom_kho.TabIndex = 5
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Nhóm SP dịch vụ"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 240
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lbl_query_thuchi_search)
        Me.TabPage3.Controls.Add(Me.lbl_ms_thuchi)
        Me.TabPage3.Controls.Add(Me.lbl_query_thuchi)
        Me.TabPage3.Controls.Add(Me.gr_thuchi)
        Me.TabPage3.Location = New System.Drawing.Point(4, 31)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1022, 593)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Thu chi"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lbl_query_thuchi_search
        '
        Me.lbl_query_thuchi_search.AutoSize = True
        Me.lbl_query_thuchi_search.Location = New System.Drawing.Point(196, 36)
        Me.lbl_query_thuchi_search.Name = "lbl_query_thuchi_search"
        Me.lbl_query_thuchi_search.Size = New System.Drawing.Size(36, 22)
        Me.lbl_query_thuchi_search.TabIndex = 41
        Me.lbl_query_thuchi_search.Text = "ms"
        Me.lbl_query_thuchi_search.Visible = False
        '
        'lbl_ms_thuchi
        '
        Me.lbl_ms_thuchi.AutoSize = True
        Me.lbl_ms_thuchi.Location = New System.Drawing.Point(52, 36)
        Me.lbl_ms_thuchi.Name = "lbl_ms_thuchi"
        Me.lbl_ms_thuchi.Size = New System.Drawing.Size(36, 22)
        Me.lbl_ms_thuchi.TabIndex = 40
        Me.lbl_ms_thuchi.Text = "ms"
        Me.lbl_ms_thuchi.Visible = False
        '
        'lbl_query_thuchi
        '
        Me.lbl_query_thuchi.AutoSize = True
        Me.lbl_query_thuchi.Location = New System.Drawing.Point(125, 36)
        Me.lbl_query_thuchi.Name = "lbl_query_thuchi"
        Me.lbl_query_thuchi.Size = New System.Drawing.Size(36, 22)
        Me.lbl_query_thuchi.TabIndex = 39
        Me.lbl_query_thuchi.Text = "ms"
        Me.lbl_query_thuchi.Visible = False
        '
        'gr_thuchi
        '
        Me.gr_thuchi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gr_thuchi.BackgroundColor = System.Drawing.Color.White
        Me.gr_thuchi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_thuchi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29})
        Me.gr_thuchi.Location = New System.Drawing.Point(6, 5)
        Me.gr_thuchi.Name = "gr_thuchi"
        Me.gr_thuchi.ReadOnly = True
        Me.gr_thuchi.RowHeadersVisible = False
        Me.gr_thuchi.Size = New System.Drawing.Size(1010, 588)
        Me.gr_thuchi.TabIndex = 36
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 30
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Ngày"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Diễn giải"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 300
        '
        'Column22
        '
        Me.Column22.HeaderText = "Thu: SL"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        '
        'Column23
        '
        Me.Column23.HeaderText = "Thu: Giá"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Width = 120
        '
        'Column24
        '
        Me.Column24.HeaderText = "Thu: T. Tiền"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Width = 140
        '
        'Column25
        '
        Me.Column25.HeaderText = "Chi: SL"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        '
        'Column26
        '
        Me.Column26.HeaderText = "Chi: Giá"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Width = 120
        '
        'Column27
        '
        Me.Column27.HeaderText = "Chi: T. Tiền"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Width = 140
        '
        'Column28
        '
        Me.Column28.HeaderText = "Tồn"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.Width = 150
        '
        'Column29
        '
        Me.Column29.HeaderText = "Kind"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lbl_query_bill_search)
        Me.TabPage2.Controls.Add(Me.lbl_query_bill)
        Me.TabPage2.Controls.Add(Me.lbl_ms_bill)
        Me.TabPage2.Controls.Add(Me.grv_bill)
        Me.TabPage2.Location = New System.Drawing.Point(4, 31)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1022, 593)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Danh sách Bill"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lbl_query_bill_search
        '
        Me.lbl_query_bill_search.AutoSize = True
        Me.lbl_query_bill_search.Location = New System.Drawing.Point(174, 35)
        Me.lbl_query_bill_search.Name = "lbl_query_bill_search"
        Me.lbl_query_bill_search.Size = New System.Drawing.Size(36, 22)
        Me.lbl_query_bill_search.TabIndex = 37
        Me.lbl_query_bill_search.Text = "ms"
        Me.lbl_query_bill_search.Visible = False
        '
        'lbl_query_bill
        '
        Me.lbl_query_bill.AutoSize = True
        Me.lbl_query_bill.Location = New System.Drawing.Point(111, 35)
        Me.lbl_query_bill.Name = "lbl_query_bill"
        Me.lbl_query_bill.Size = New System.Drawing.Size(36, 22)
        Me.lbl_query_bill.TabIndex = 36
        Me.lbl_query_bill.Text = "ms"
        Me.lbl_query_bill.Visible = False
        '
        'lbl_ms_bill
        '
        Me.lbl_ms_bill.AutoSize = True
        Me.lbl_ms_bill.Location = New System.Drawing.Point(40, 35)
        Me.lbl_ms_bill.Name = "lbl_ms_bill"
        Me.lbl_ms_bill.Size = New System.Drawing.Size(36, 22)
        Me.lbl_ms_bill.TabIndex = 35
        Me.lbl_ms_bill.Text = "ms"
        Me.lbl_ms_bill.Visible = False
        '
        'grv_bill
        '
        Me.grv_bill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grv_bill.BackgroundColor = System.Drawing.Color.White
        Me.grv_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column15, Me.Column8, Me.Column10, Me.Column9, Me.Column35, Me.Column12, Me.Column11, Me.Column17, Me.Column19, Me.Column37})
        Me.grv_bill.Location = New System.Drawing.Point(6, 6)
        Me.grv_bill.Name = "grv_bill"
        Me.grv_bill.ReadOnly = True
        Me.grv_bill.RowHeadersVisible = False
        Me.grv_bill.Size = New System.Drawing.Size(1010, 581)
        Me.grv_bill.TabIndex = 34
        '
        'Column7
        '
        Me.Column7.HeaderText = "Ms"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        Me.Column7.Width = 30
        '
        'Column15
        '
        Me.Column15.HeaderText = "Phòng"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 120
        '
        'Column8
        '
        Me.Column8.HeaderText = "Nhân viên"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 150
        '
        'Column10
        '
        Me.Column10.HeaderText = "SP DV"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 130
        '
        'Column9
        '
        Me.Column9.HeaderText = "Tiền phòng"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 130
        '
        'Column35
        '
        Me.Column35.HeaderText = "Phụ thu"
        Me.Column35.Name = "Column35"
        Me.Column35.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.HeaderText = "Giảm"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Trả trước"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 120
        '
        'Column17
        '
        Me.Column17.HeaderText = "T.Tiền"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 140
        '
        'Column19
        '
        Me.Column19.HeaderText = "Nhận phòng"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Width = 250
        '
        'Column37
        '
        Me.Column37.HeaderText = "Trả phòng"
        Me.Column37.Name = "Column37"
        Me.Column37.ReadOnly = True
        Me.Column37.Width = 250
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.TabControl2)
        Me.TabPage10.Location = New System.Drawing.Point(4, 31)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1022, 593)
        Me.TabPage10.TabIndex = 7
        Me.TabPage10.Text = "Quản lý phòng"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.ItemSize = New System.Drawing.Size(78, 48)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(551, 579)
        Me.TabControl2.TabIndex = 24
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.bt_ban_01)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_06)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_07)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_05)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_08)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_04)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_03)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_02)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_01)
        Me.TabPage5.Controls.Add(Me.bt_ban_08)
        Me.TabPage5.Controls.Add(Me.bt_ban_07)
        Me.TabPage5.Controls.Add(Me.bt_ban_06)
        Me.TabPage5.Controls.Add(Me.bt_ban_05)
        Me.TabPage5.Controls.Add(Me.bt_ban_04)
        Me.TabPage5.Controls.Add(Me.bt_ban_03)
        Me.TabPage5.Controls.Add(Me.bt_ban_02)
        Me.TabPage5.Controls.Add(Me.bt_ban_09)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_09)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_10)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_11)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_12)
        Me.TabPage5.Controls.Add(Me.bt_ban_11)
        Me.TabPage5.Controls.Add(Me.bt_ban_10)
        Me.TabPage5.Controls.Add(Me.bt_ban_12)
        Me.TabPage5.Controls.Add(Me.bt_ban_14)
        Me.TabPage5.Controls.Add(Me.bt_ban_16)
        Me.TabPage5.Controls.Add(Me.bt_ban_15)
        Me.TabPage5.Controls.Add(Me.bt_ban_13)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_13)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_14)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_15)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_16)
        Me.TabPage5.Controls.Add(Me.bt_ban_18)
        Me.TabPage5.Controls.Add(Me.bt_ban_17)
        Me.TabPage5.Controls.Add(Me.bt_ban_19)
        Me.TabPage5.Controls.Add(Me.bt_ban_20)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_17)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_18)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_19)
        Me.TabPage5.Controls.Add(Me.lbl_name_ban_20)
        Me.TabPage5.Location = New System.Drawing.Point(4, 52)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(543, 523)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "  Khu 01  "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'bt_ban_01
        '
        Me.bt_ban_01.BackColor = System.Drawing.Color.White
        Me.bt_ban_01.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_01.Location = New System.Drawing.Point(11, 6)
        Me.bt_ban_01.Name = "bt_ban_01"
        Me.bt_ban_01.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_01.TabIndex = 0
        Me.bt_ban_01.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_06
        '
        Me.lbl_name_ban_06.AutoSize = True
        Me.lbl_name_ban_06.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_06.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_06.Location = New System.Drawing.Point(7, 196)
        Me.lbl_name_ban_06.Name = "lbl_name_ban_06"
        Me.lbl_name_ban_06.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_06.TabIndex = 29
        Me.lbl_name_ban_06.Text = "Phòng 06"
        '
        'lbl_name_ban_07
        '
        Me.lbl_name_ban_07.AutoSize = True
        Me.lbl_name_ban_07.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_07.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_07.Location = New System.Drawing.Point(115, 196)
        Me.lbl_name_ban_07.Name = "lbl_name_ban_07"
        Me.lbl_name_ban_07.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_07.TabIndex = 30
        Me.lbl_name_ban_07.Text = "Phòng 07"
        '
        'lbl_name_ban_05
        '
        Me.lbl_name_ban_05.AutoSize = True
        Me.lbl_name_ban_05.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_05.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_05.Location = New System.Drawing.Point(441, 80)
        Me.lbl_name_ban_05.Name = "lbl_name_ban_05"
        Me.lbl_name_ban_05.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_05.TabIndex = 28
        Me.lbl_name_ban_05.Text = "Phòng 05"
        '
        'lbl_name_ban_08
        '
        Me.lbl_name_ban_08.AutoSize = True
        Me.lbl_name_ban_08.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_08.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_08.Location = New System.Drawing.Point(223, 196)
        Me.lbl_name_ban_08.Name = "lbl_name_ban_08"
        Me.lbl_name_ban_08.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_08.TabIndex = 31
        Me.lbl_name_ban_08.Text = "Phòng 08"
        '
        'lbl_name_ban_04
        '
        Me.lbl_name_ban_04.AutoSize = True
        Me.lbl_name_ban_04.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_04.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_04.Location = New System.Drawing.Point(333, 79)
        Me.lbl_name_ban_04.Name = "lbl_name_ban_04"
        Me.lbl_name_ban_04.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_04.TabIndex = 27
        Me.lbl_name_ban_04.Text = "Phòng 04"
        '
        'lbl_name_ban_03
        '
        Me.lbl_name_ban_03.AutoSize = True
        Me.lbl_name_ban_03.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_03.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_03.Location = New System.Drawing.Point(225, 79)
        Me.lbl_name_ban_03.Name = "lbl_name_ban_03"
        Me.lbl_name_ban_03.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_03.TabIndex = 26
        Me.lbl_name_ban_03.Text = "Phòng 03"
        '
        'lbl_name_ban_02
        '
        Me.lbl_name_ban_02.AutoSize = True
        Me.lbl_name_ban_02.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_02.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_02.Location = New System.Drawing.Point(117, 79)
        Me.lbl_name_ban_02.Name = "lbl_name_ban_02"
        Me.lbl_name_ban_02.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_02.TabIndex = 25
        Me.lbl_name_ban_02.Text = "Phòng 02"
        '
        'lbl_name_ban_01
        '
        Me.lbl_name_ban_01.AutoSize = True
        Me.lbl_name_ban_01.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_01.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_01.Location = New System.Drawing.Point(7, 79)
        Me.lbl_name_ban_01.Name = "lbl_name_ban_01"
        Me.lbl_name_ban_01.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_01.TabIndex = 24
        Me.lbl_name_ban_01.Text = "Phòng 01"
        '
        'bt_ban_08
        '
        Me.bt_ban_08.BackColor = System.Drawing.Color.White
        Me.bt_ban_08.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_08.Location = New System.Drawing.Point(227, 122)
        Me.bt_ban_08.Name = "bt_ban_08"
        Me.bt_ban_08.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_08.TabIndex = 7
        Me.bt_ban_08.UseVisualStyleBackColor = False
        '
        'bt_ban_07
        '
        Me.bt_ban_07.BackColor = System.Drawing.Color.White
        Me.bt_ban_07.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_07.Location = New System.Drawing.Point(119, 122)
        Me.bt_ban_07.Name = "bt_ban_07"
        Me.bt_ban_07.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_07.TabIndex = 6
        Me.bt_ban_07.UseVisualStyleBackColor = False
        '
        'bt_ban_06
        '
        Me.bt_ban_06.BackColor = System.Drawing.Color.White
        Me.bt_ban_06.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_06.Location = New System.Drawing.Point(11, 122)
        Me.bt_ban_06.Name = "bt_ban_06"
        Me.bt_ban_06.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_06.TabIndex = 5
        Me.bt_ban_06.UseVisualStyleBackColor = False
        '
        'bt_ban_05
        '
        Me.bt_ban_05.BackColor = System.Drawing.Color.White
        Me.bt_ban_05.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_05.Location = New System.Drawing.Point(445, 6)
        Me.bt_ban_05.Name = "bt_ban_05"
        Me.bt_ban_05.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_05.TabIndex = 4
        Me.bt_ban_05.UseVisualStyleBackColor = False
        '
        'bt_ban_04
        '
        Me.bt_ban_04.BackColor = System.Drawing.Color.White
        Me.bt_ban_04.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_04.Location = New System.Drawing.Point(337, 6)
        Me.bt_ban_04.Name = "bt_ban_04"
        Me.bt_ban_04.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_04.TabIndex = 3
        Me.bt_ban_04.UseVisualStyleBackColor = False
        '
        'bt_ban_03
        '
        Me.bt_ban_03.BackColor = System.Drawing.Color.White
        Me.bt_ban_03.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_03.Location = New System.Drawing.Point(229, 6)
        Me.bt_ban_03.Name = "bt_ban_03"
        Me.bt_ban_03.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_03.TabIndex = 2
        Me.bt_ban_03.UseVisualStyleBackColor = False
        '
        'bt_ban_02
        '
        Me.bt_ban_02.BackColor = System.Drawing.Color.White
        Me.bt_ban_02.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_02.Location = New System.Drawing.Point(121, 6)
        Me.bt_ban_02.Name = "bt_ban_02"
        Me.bt_ban_02.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_02.TabIndex = 1
        Me.bt_ban_02.UseVisualStyleBackColor = False
        '
        'bt_ban_09
        '
        Me.bt_ban_09.BackColor = System.Drawing.Color.White
        Me.bt_ban_09.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_09.Location = New System.Drawing.Point(337, 122)
        Me.bt_ban_09.Name = "bt_ban_09"
        Me.bt_ban_09.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_09.TabIndex = 8
        Me.bt_ban_09.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_09
        '
        Me.lbl_name_ban_09.AutoSize = True
        Me.lbl_name_ban_09.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_09.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_09.Location = New System.Drawing.Point(333, 197)
        Me.lbl_name_ban_09.Name = "lbl_name_ban_09"
        Me.lbl_name_ban_09.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_09.TabIndex = 32
        Me.lbl_name_ban_09.Text = "Phòng 09"
        '
        'lbl_name_ban_10
        '
        Me.lbl_name_ban_10.AutoSize = True
        Me.lbl_name_ban_10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_10.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_10.Location = New System.Drawing.Point(443, 197)
        Me.lbl_name_ban_10.Name = "lbl_name_ban_10"
        Me.lbl_name_ban_10.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_10.TabIndex = 33
        Me.lbl_name_ban_10.Text = "Phòng 10"
        '
        'lbl_name_ban_11
        '
        Me.lbl_name_ban_11.AutoSize = True
        Me.lbl_name_ban_11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_11.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_11.Location = New System.Drawing.Point(7, 313)
        Me.lbl_name_ban_11.Name = "lbl_name_ban_11"
        Me.lbl_name_ban_11.Size = New System.Drawing.Size(97, 22)
        Me.lbl_name_ban_11.TabIndex = 34
        Me.lbl_name_ban_11.Text = "Phòng 11"
        '
        'lbl_name_ban_12
        '
        Me.lbl_name_ban_12.AutoSize = True
        Me.lbl_name_ban_12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_12.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_12.Location = New System.Drawing.Point(115, 313)
        Me.lbl_name_ban_12.Name = "lbl_name_ban_12"
        Me.lbl_name_ban_12.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_12.TabIndex = 35
        Me.lbl_name_ban_12.Text = "Phòng 12"
        '
        'bt_ban_11
        '
        Me.bt_ban_11.BackColor = System.Drawing.Color.White
        Me.bt_ban_11.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_11.Location = New System.Drawing.Point(11, 238)
        Me.bt_ban_11.Name = "bt_ban_11"
        Me.bt_ban_11.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_11.TabIndex = 10
        Me.bt_ban_11.UseVisualStyleBackColor = False
        '
        'bt_ban_10
        '
        Me.bt_ban_10.BackColor = System.Drawing.Color.White
        Me.bt_ban_10.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_10.Location = New System.Drawing.Point(447, 122)
        Me.bt_ban_10.Name = "bt_ban_10"
        Me.bt_ban_10.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_10.TabIndex = 9
        Me.bt_ban_10.UseVisualStyleBackColor = False
        '
        'bt_ban_12
        '
        Me.bt_ban_12.BackColor = System.Drawing.Color.White
        Me.bt_ban_12.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_12.Location = New System.Drawing.Point(119, 238)
        Me.bt_ban_12.Name = "bt_ban_12"
        Me.bt_ban_12.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_12.TabIndex = 11
        Me.bt_ban_12.UseVisualStyleBackColor = False
        '
        'bt_ban_14
        '
        Me.bt_ban_14.BackColor = System.Drawing.Color.White
        Me.bt_ban_14.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_14.Location = New System.Drawing.Point(337, 238)
        Me.bt_ban_14.Name = "bt_ban_14"
        Me.bt_ban_14.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_14.TabIndex = 13
        Me.bt_ban_14.UseVisualStyleBackColor = False
        '
        'bt_ban_16
        '
        Me.bt_ban_16.BackColor = System.Drawing.Color.White
        Me.bt_ban_16.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_16.Location = New System.Drawing.Point(11, 354)
        Me.bt_ban_16.Name = "bt_ban_16"
        Me.bt_ban_16.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_16.TabIndex = 15
        Me.bt_ban_16.UseVisualStyleBackColor = False
        '
        'bt_ban_15
        '
        Me.bt_ban_15.BackColor = System.Drawing.Color.White
        Me.bt_ban_15.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_15.Location = New System.Drawing.Point(445, 238)
        Me.bt_ban_15.Name = "bt_ban_15"
        Me.bt_ban_15.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_15.TabIndex = 14
        Me.bt_ban_15.UseVisualStyleBackColor = False
        '
        'bt_ban_13
        '
        Me.bt_ban_13.BackColor = System.Drawing.Color.White
        Me.bt_ban_13.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_13.Location = New System.Drawing.Point(227, 238)
        Me.bt_ban_13.Name = "bt_ban_13"
        Me.bt_ban_13.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_13.TabIndex = 12
        Me.bt_ban_13.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_13
        '
        Me.lbl_name_ban_13.AutoSize = True
        Me.lbl_name_ban_13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_13.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_13.Location = New System.Drawing.Point(223, 312)
        Me.lbl_name_ban_13.Name = "lbl_name_ban_13"
        Me.lbl_name_ban_13.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_13.TabIndex = 36
        Me.lbl_name_ban_13.Text = "Phòng 13"
        '
        'lbl_name_ban_14
        '
        Me.lbl_name_ban_14.AutoSize = True
        Me.lbl_name_ban_14.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_14.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_14.Location = New System.Drawing.Point(333, 312)
        Me.lbl_name_ban_14.Name = "lbl_name_ban_14"
        Me.lbl_name_ban_14.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_14.TabIndex = 37
        Me.lbl_name_ban_14.Text = "Phòng 14"
        '
        'lbl_name_ban_15
        '
        Me.lbl_name_ban_15.AutoSize = True
        Me.lbl_name_ban_15.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_15.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_15.Location = New System.Drawing.Point(441, 312)
        Me.lbl_name_ban_15.Name = "lbl_name_ban_15"
        Me.lbl_name_ban_15.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_15.TabIndex = 38
        Me.lbl_name_ban_15.Text = "Phòng 15"
        '
        'lbl_name_ban_16
        '
        Me.lbl_name_ban_16.AutoSize = True
        Me.lbl_name_ban_16.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_16.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_16.Location = New System.Drawing.Point(7, 428)
        Me.lbl_name_ban_16.Name = "lbl_name_ban_16"
        Me.lbl_name_ban_16.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_16.TabIndex = 39
        Me.lbl_name_ban_16.Text = "Phòng 16"
        '
        'bt_ban_18
        '
        Me.bt_ban_18.BackColor = System.Drawing.Color.White
        Me.bt_ban_18.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_18.Location = New System.Drawing.Point(229, 354)
        Me.bt_ban_18.Name = "bt_ban_18"
        Me.bt_ban_18.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_18.TabIndex = 17
        Me.bt_ban_18.UseVisualStyleBackColor = False
        '
        'bt_ban_17
        '
        Me.bt_ban_17.BackColor = System.Drawing.Color.White
        Me.bt_ban_17.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_17.Location = New System.Drawing.Point(119, 354)
        Me.bt_ban_17.Name = "bt_ban_17"
        Me.bt_ban_17.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_17.TabIndex = 16
        Me.bt_ban_17.UseVisualStyleBackColor = False
        '
        'bt_ban_19
        '
        Me.bt_ban_19.BackColor = System.Drawing.Color.White
        Me.bt_ban_19.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_19.Location = New System.Drawing.Point(337, 354)
        Me.bt_ban_19.Name = "bt_ban_19"
        Me.bt_ban_19.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_19.TabIndex = 18
        Me.bt_ban_19.UseVisualStyleBackColor = False
        '
        'bt_ban_20
        '
        Me.bt_ban_20.BackColor = System.Drawing.Color.White
        Me.bt_ban_20.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_20.Location = New System.Drawing.Point(445, 354)
        Me.bt_ban_20.Name = "bt_ban_20"
        Me.bt_ban_20.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_20.TabIndex = 19
        Me.bt_ban_20.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_17
        '
        Me.lbl_name_ban_17.AutoSize = True
        Me.lbl_name_ban_17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_17.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_17.Location = New System.Drawing.Point(115, 428)
        Me.lbl_name_ban_17.Name = "lbl_name_ban_17"
        Me.lbl_name_ban_17.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_17.TabIndex = 40
        Me.lbl_name_ban_17.Text = "Phòng 17"
        '
        'lbl_name_ban_18
        '
        Me.lbl_name_ban_18.AutoSize = True
        Me.lbl_name_ban_18.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_18.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_18.Location = New System.Drawing.Point(225, 428)
        Me.lbl_name_ban_18.Name = "lbl_name_ban_18"
        Me.lbl_name_ban_18.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_18.TabIndex = 41
        Me.lbl_name_ban_18.Text = "Phòng 18"
        '
        'lbl_name_ban_19
        '
        Me.lbl_name_ban_19.AutoSize = True
        Me.lbl_name_ban_19.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_19.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_19.Location = New System.Drawing.Point(333, 428)
        Me.lbl_name_ban_19.Name = "lbl_name_ban_19"
        Me.lbl_name_ban_19.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_19.TabIndex = 42
        Me.lbl_name_ban_19.Text = "Phòng 19"
        '
        'lbl_name_ban_20
        '
        Me.lbl_name_ban_20.AutoSize = True
        Me.lbl_name_ban_20.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_20.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_20.Location = New System.Drawing.Point(441, 428)
        Me.lbl_name_ban_20.Name = "lbl_name_ban_20"
        Me.lbl_name_ban_20.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_20.TabIndex = 43
        Me.lbl_name_ban_20.Text = "Phòng 20"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.bt_ban_21)
        Me.TabPage6.Controls.Add(Me.bt_ban_22)
        Me.TabPage6.Controls.Add(Me.bt_ban_23)
        Me.TabPage6.Controls.Add(Me.bt_ban_24)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_21)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_22)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_23)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_24)
        Me.TabPage6.Controls.Add(Me.bt_ban_25)
        Me.TabPage6.Controls.Add(Me.bt_ban_26)
        Me.TabPage6.Controls.Add(Me.bt_ban_27)
        Me.TabPage6.Controls.Add(Me.bt_ban_28)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_25)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_26)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_27)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_28)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_36)
        Me.TabPage6.Controls.Add(Me.bt_ban_29)
        Me.TabPage6.Controls.Add(Me.bt_ban_30)
        Me.TabPage6.Controls.Add(Me.bt_ban_31)
        Me.TabPage6.Controls.Add(Me.bt_ban_32)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_29)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_30)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_31)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_32)
        Me.TabPage6.Controls.Add(Me.bt_ban_33)
        Me.TabPage6.Controls.Add(Me.bt_ban_34)
        Me.TabPage6.Controls.Add(Me.bt_ban_35)
        Me.TabPage6.Controls.Add(Me.bt_ban_36)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_33)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_40)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_34)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_39)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_35)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_38)
        Me.TabPage6.Controls.Add(Me.bt_ban_38)
        Me.TabPage6.Controls.Add(Me.lbl_name_ban_37)
        Me.TabPage6.Controls.Add(Me.bt_ban_37)
        Me.TabPage6.Controls.Add(Me.bt_ban_40)
        Me.TabPage6.Controls.Add(Me.bt_ban_39)
        Me.TabPage6.Location = New System.Drawing.Point(4, 52)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(543, 523)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "  Khu 02  "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'bt_ban_21
        '
        Me.bt_ban_21.BackColor = System.Drawing.Color.White
        Me.bt_ban_21.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_21.Location = New System.Drawing.Point(11, 6)
        Me.bt_ban_21.Name = "bt_ban_21"
        Me.bt_ban_21.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_21.TabIndex = 20
        Me.bt_ban_21.UseVisualStyleBackColor = False
        '
        'bt_ban_22
        '
        Me.bt_ban_22.BackColor = System.Drawing.Color.White
        Me.bt_ban_22.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_22.Location = New System.Drawing.Point(121, 6)
        Me.bt_ban_22.Name = "bt_ban_22"
        Me.bt_ban_22.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_22.TabIndex = 21
        Me.bt_ban_22.UseVisualStyleBackColor = False
        '
        'bt_ban_23
        '
        Me.bt_ban_23.BackColor = System.Drawing.Color.White
        Me.bt_ban_23.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_23.Location = New System.Drawing.Point(229, 6)
        Me.bt_ban_23.Name = "bt_ban_23"
        Me.bt_ban_23.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_23.TabIndex = 22
        Me.bt_ban_23.UseVisualStyleBackColor = False
        '
        'bt_ban_24
        '
        Me.bt_ban_24.BackColor = System.Drawing.Color.White
        Me.bt_ban_24.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_24.Location = New System.Drawing.Point(337, 6)
        Me.bt_ban_24.Name = "bt_ban_24"
        Me.bt_ban_24.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_24.TabIndex = 23
        Me.bt_ban_24.UseVisualStyleBackColor = False
        '
        'lbl_name_ban_21
        '
        Me.lbl_name_ban_21.AutoSize = True
        Me.lbl_name_ban_21.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_21.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_21.Location = New System.Drawing.Point(7, 79)
        Me.lbl_name_ban_21.Name = "lbl_name_ban_21"
        Me.lbl_name_ban_21.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_21.TabIndex = 44
        Me.lbl_name_ban_21.Text = "Phòng 21"
        '
        'lbl_name_ban_22
        '
        Me.lbl_name_ban_22.AutoSize = True
        Me.lbl_name_ban_22.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_22.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_22.Location = New System.Drawing.Point(117, 79)
        Me.lbl_name_ban_22.Name = "lbl_name_ban_22"
        Me.lbl_name_ban_22.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_22.TabIndex = 45
        Me.lbl_name_ban_22.Text = "Phòng 22"
        '
        'lbl_name_ban_23
        '
        Me.lbl_name_ban_23.AutoSize = True
        Me.lbl_name_ban_23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_23.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_23.Location = New System.Drawing.Point(225, 79)
        Me.lbl_name_ban_23.Name = "lbl_name_ban_23"
        Me.lbl_name_ban_23.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_23.TabIndex = 46
        Me.lbl_name_ban_23.Text = "Phòng 23"
        '
        'lbl_name_ban_24
        '
        Me.lbl_name_ban_24.AutoSize = True
        Me.lbl_name_ban_24.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_name_ban_24.ForeColor = System.Drawing.Color.Black
        Me.lbl_name_ban_24.Location = New System.Drawing.Point(333, 79)
        Me.lbl_name_ban_24.Name = "lbl_name_ban_24"
        Me.lbl_name_ban_24.Size = New System.Drawing.Size(98, 22)
        Me.lbl_name_ban_24.TabIndex = 47
        Me.lbl_name_ban_24.Text = "Phòng 24"
        '
        'bt_ban_25
        '
        Me.bt_ban_25.BackColor = System.Drawing.Color.White
        Me.bt_ban_25.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_25.Location = New System.Drawing.Point(445, 6)
        Me.bt_ban_25.Name = "bt_ban_25"
        Me.bt_ban_25.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_25.TabIndex = 49
        Me.bt_ban_25.UseVisualStyleBackColor = False
        '
        'bt_ban_26
        '
        Me.bt_ban_26.BackColor = System.Drawing.Color.White
        Me.bt_ban_26.BackgroundImage = My.Resources.Resources.bandong
        Me.bt_ban_26.Location = New System.Drawing.Point(11, 122)
        Me.bt_ban_26.Name = "bt_ban_26"
        Me.bt_ban_26.Size = New System.Drawing.Size(73, 71)
        Me.bt_ban_26.TabIndex = 50
        Me.bt_ban_26.UseVisualStyleBackColor = False
        '
        'bt_ban_27
        '
        Me.bt_ban_27.BackColor = System.Drawing.Color.White
    End Sub

End Class
