Partial Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QL_ban_hang))
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.Location = New System.Drawing.Point(216, 18)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(76, 18)
        Label10.TabIndex = 18
        Label10.Text = "Giảm giá:"
        '
        'TabPage9
        '
        TabPage9.Controls.Add(Me.lbl_ms_nhapkho)
        TabPage9.Controls.Add(Me.lbl_query_nhapkho)
        TabPage9.Controls.Add(Me.gr_nhapkho)
        TabPage9.Location = New System.Drawing.Point(4, 31)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(3)
        TabPage9.Size = New System.Drawing.Size(1022, 593)
        TabPage9.TabIndex = 5
        TabPage9.Text = "Danh sách nhập kho"
        TabPage9.UseVisualStyleBackColor = True
        '
        'lbl_ms_nhapkho
        '
        Me.lbl_ms_nhapkho.AutoSize = True
        Me.lbl_ms_nhapkho.Location = New System.Drawing.Point(28, 47)
        Me.lbl_ms_nhapkho.Name = "lbl_ms_nhapkho"
        Me.lbl_ms_nhapkho.Size = New System.Drawing.Size(21, 22)
        Me.lbl_ms_nhapkho.TabIndex = 38
        Me.lbl_ms_nhapkho.Text = "0"
        Me.lbl_ms_nhapkho.Visible = False
        '
        'lbl_query_nhapkho
        '
        Me.lbl_query_nhapkho.AutoSize = True
        Me.lbl_query_nhapkho.Location = New System.Drawing.Point(85, 38)
        Me.lbl_query_nhapkho.Name = "lbl_query_nhapkho"
        Me.lbl_query_nhapkho.Size = New System.Drawing.Size(36, 22)
        Me.lbl_query_nhapkho.TabIndex = 37
        Me.lbl_query_nhapkho.Text = "ms"
        Me.lbl_query_nhapkho.Visible = False
        '
        'gr_nhapkho
        '
        Me.gr_nhapkho.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gr_nhapkho.BackgroundColor = System.Drawing.Color.White
        Me.gr_nhapkho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_nhapkho.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40})
        Me.gr_nhapkho.Location = New System.Drawing.Point(6, 6)
        Me.gr_nhapkho.Name = "gr_nhapkho"
        Me.gr_nhapkho.ReadOnly = True
        Me.gr_nhapkho.RowHeadersVisible = False
        Me.gr_nhapkho.Size = New System.Drawing.Size(1010, 581)
        Me.gr_nhapkho.TabIndex = 35
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Visible = False
        Me.DataGridViewTextBoxColumn28.Width = 30
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Nhân viên"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Width = 200
        '
        'DataGridViewTextBoxColumn39
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn39.HeaderText = "T.Tiền"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Width = 180
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Thời gian"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Width = 250
        '
        'tab_sp_dv_da_ban
        '
        tab_sp_dv_da_ban.Controls.Add(Me.gr_search_mon)
        tab_sp_dv_da_ban.Controls.Add(Me.lbl_query_mon_delete)
        tab_sp_dv_da_ban.Controls.Add(Me.lbl_query_bill_for_mon_search)
        tab_sp_dv_da_ban.Controls.Add(Me.lbl_query_mon_search)
        tab_sp_dv_da_ban.Location = New System.Drawing.Point(4, 31)
        tab_sp_dv_da_ban.Name = "tab_sp_dv_da_ban"
        tab_sp_dv_da_ban.Size = New System.Drawing.Size(1022, 593)
        tab_sp_dv_da_ban.TabIndex = 6
        tab_sp_dv_da_ban.Text = "SP dịch vụ đã bán"
        tab_sp_dv_da_ban.UseVisualStyleBackColor = True
        '
        'gr_search_mon
        '
        Me.gr_search_mon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gr_search_mon.BackgroundColor = System.Drawing.Color.White
        Me.gr_search_mon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_search_mon.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.Column38, Me.Column39, Me.Column40})
        Me.gr_search_mon.Location = New System.Drawing.Point(6, 10)
        Me.gr_search_mon.Name = "gr_search_mon"
        Me.gr_search_mon.ReadOnly = True
        Me.gr_search_mon.RowHeadersVisible = False
        Me.gr_search_mon.Size = New System.Drawing.Size(1010, 571)
        Me.gr_search_mon.TabIndex = 42
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "SP dịch vụ đã bán"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Width = 450
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn37.HeaderText = "Số lượng"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Width = 140
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn38.HeaderText = "Tổng giá"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Width = 200
        '
        'Column38
        '
        Me.Column38.HeaderText = "Bàn"
        Me.Column38.Name = "Column38"
        Me.Column38.ReadOnly = True
        Me.Column38.Visible = False
        '
        'Column39
        '
        Me.Column39.HeaderText = "Nhân viên"
        Me.Column39.Name = "Column39"
        Me.Column39.ReadOnly = True
        Me.Column39.Visible = False
        Me.Column39.Width = 160
        '
        'Column40
        '
        Me.Column40.HeaderText = "Thời gian"
        Me.Column40.Name = "Column40"
        Me.Column40.ReadOnly = True
        Me.Column40.Visible = False
        Me.Column40.Width = 220
        '
        'lbl_query_mon_delete
        '
        Me.lbl_query_mon_delete.AutoSize = True
        Me.lbl_query_mon_delete.Location = New System.Drawing.Point(171, 51)
        Me.lbl_query_mon_delete.Name = "lbl_query_mon_delete"
        Me.lbl_query_mon_delete.Size = New System.Drawing.Size(57, 22)
        Me.lbl_query_mon_delete.TabIndex = 45
        Me.lbl_query_mon_delete.Text = "query"
        Me.lbl_query_mon_delete.Visible = False
        '
        'lbl_query_bill_for_mon_search
        '
        Me.lbl_query_bill_for_mon_search.AutoSize = True
        Me.lbl_query_bill_for_mon_search.Location = New System.Drawing.Point(92, 51)
        Me.lbl_query_bill_for_mon_search.Name = "lbl_query_bill_for_mon_search"
        Me.lbl_query_bill_for_mon_search.Size = New System.Drawing.Size(57, 22)
        Me.lbl_query_bill_for_mon_search.TabIndex = 44
        Me.lbl_query_bill_for_mon_search.Text = "query"
        Me.lbl_query_bill_for_mon_search.Visible = False
        '
        'lbl_query_mon_search
        '
        Me.lbl_query_mon_search.AutoSize = True
        Me.lbl_query_mon_search.Location = New System.Drawing.Point(29, 51)
        Me.lbl_query_mon_search.Name = "lbl_query_mon_search"
        Me.lbl_query_mon_search.Size = New System.Drawing.Size(57, 22)
        Me.lbl_query_mon_search.TabIndex = 43
        Me.lbl_query_mon_search.Text = "query"
        Me.lbl_query_mon_search.Visible = False
        '
        'ti_load_nhom
        '
        Me.ti_load_nhom.Interval = 1
        '
        'ti_load_hang
        '
        Me.ti_load_hang.Interval = 1
        '
        'ti_load_bill
        '
        Me.ti_load_bill.Interval = 1
        '
        'ti_alert_hang
        '
        Me.ti_alert_hang.Interval = 1
        '
        'ti_load_thuchi
        '
        Me.ti_load_thuchi.Interval = 1
        '
        'ti_load_bill_ban
        '
        Me.ti_load_bill_ban.Interval = 1
        '
        'ti_bat_sang
        '
        Me.ti_bat_sang.Interval = 1
        '
        'ti_tat_sang
        '
        Me.ti_tat_sang.Interval = 1
        '
        'ti_load_onlybill
        '
        Me.ti_load_onlybill.Interval = 1
        '
        'ti_load_bill_search
        '
        Me.ti_load_bill_search.Interval = 1
        '
        'ti_load_thuchi_search
        '
        Me.ti_load_thuchi_search.Interval = 1
        '
        'ti_load_nl_nhom
        '
        Me.ti_load_nl_nhom.Interval = 1
        '
        'ti_load_nhapkho
        '
        Me.ti_load_nhapkho.Interval = 1
        '
        'ti_load_kindphong
        '
        Me.ti_load_kindphong.Interval = 1
        '
        'ti_nhanphong
        '
        Me.ti_nhanphong.Interval = 1
        '
        'ti_load_mon_search
        '
        Me.ti_load_mon_search.Interval = 1
        '
        'QL_ban_hang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1047, 701)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "QL_ban_hang"
        Me.Text = "Phần mềm quản lý Karaoke - DraveDex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.gr_nl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr_nl_nhom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.grv_menu_kho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_menu_nhom_kho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.gr_thuchi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.grv_menu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_menu_nhom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_menu_nhom_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_menu_load, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gr_ds_khach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.gr_menu_goi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_dagoi_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr_phong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        TabPage9.ResumeLayout(False)
        TabPage9.PerformLayout()
        CType(Me.gr_nhapkho, System.ComponentModel.ISupportInitialize).EndInit()
        tab_sp_dv_da_ban.ResumeLayout(False)
        tab_sp_dv_da_ban.PerformLayout()
        CType(Me.gr_search_mon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
