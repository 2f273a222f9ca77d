''' <summary>Steps that set up a karaoke through the program's own menus, and user actions on its controls.</summary>
Friend Module Shop
    ''' <summary>Clicks a control as a user does: refused when it is disabled.</summary>
    Friend Sub Press(control As Control)
        Assert.True(control.Enabled, control.Name & " is disabled")
        control.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Types the text into the control as the message loop hands on each character: the control and its form may take it as a dialog character, else the control gets it.</summary>
    Friend Sub TypeText(control As Control, text As String)
        For Each character As Char In text
            Dim message As Message = Message.Create(control.Handle, &H102, New IntPtr(AscW(character)), IntPtr.Zero)
            If Not control.PreProcessMessage(message) Then GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {message})
        Next
    End Sub

    ''' <summary>Whether the control, as it draws itself, shows the given colour within the area.</summary>
    Friend Function Drawn(control As Control, area As Rectangle, colour As Color) As Boolean
        Using picture As New Bitmap(control.Width, control.Height)
            control.DrawToBitmap(picture, New Rectangle(Point.Empty, control.Size))
            For x As Integer = area.Left To area.Right - 1
                For y As Integer = area.Top To area.Bottom - 1
                    If picture.GetPixel(x, y).ToArgb() = colour.ToArgb() Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    ''' <summary>Clicks (or double-clicks) a row of a grid: it becomes the current row, then the grid gets the mouse event.</summary>
    Friend Sub ClickRow(grid As DataGridView, row As Integer, Optional twice As Boolean = False)
        Dim cell As DataGridViewCell = grid.Rows(row).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        grid.CurrentCell = cell
        Dim bounds As Rectangle = grid.GetCellDisplayRectangle(cell.ColumnIndex, row, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, If(twice, 2, 1), bounds.X + bounds.Width \ 2, bounds.Y + bounds.Height \ 2, 0)
        grid.GetType().GetMethod(If(twice, "OnMouseDoubleClick", "OnMouseClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {args})
    End Sub

    ''' <summary>
    ''' Time points of the day bands 12, 6, 4 and 2 hours long, the first begun two hours before
    ''' this hour, so that a session of up to two hours is billed in that band whatever the time.
    ''' </summary>
    Friend Function DayBands() As Integer(,)
        Dim first As Integer = (DateTime.Now.Hour + 22) Mod 24
        Return {{first, 0}, {(first + 12) Mod 24, 0}, {(first + 18) Mod 24, 0}, {(first + 22) Mod 24, 0}, {(first + 23) Mod 24, 59}}
    End Function

    ''' <summary>Logs in to a new karaoke whose 60 rooms are of one type at 60,000 an hour all day.</summary>
    Friend Function WithRooms() As ProgramUnderTest
        Dim program As ProgramUnderTest = LoggedIn()
        DeclareRooms(program, DayBands(), {60000, 60000, 60000, 60000})
        Return program
    End Function

    ''' <summary>A karaoke with its rooms and two menu items: beer at 20,000 (100 in stock) and fruit at 150,000 (10).</summary>
    Friend Function WithRoomsAndMenu() As ProgramUnderTest
        Dim program As ProgramUnderTest = WithRooms()
        AddItem(program, "Bia Sài Gòn", 20000, 100)
        AddItem(program, "Trái cây", 150000, 10)
        Return program
    End Function

    ''' <summary>The logged-in company's key.</summary>
    Friend Function Company(program As ProgramUnderTest) As String
        Return program.Get(Function() Forms.Form1.tx_ms_company.Text)
    End Function

    ''' <summary>
    ''' Cài đặt > Loại phòng và đơn giá: a room type with five time points (hour, minute) and four
    ''' prices per hour; then Khai báo phòng: the 60 rooms of the chain, all of that type.
    ''' </summary>
    Friend Sub DeclareRooms(program As ProgramUnderTest, points(,) As Integer, prices() As Double)
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_dongia.PerformClick()
                        Dim kinds As Kindphong = Forms.Kindphong
                        kinds.tx_namelp.Text = "Phòng thường"
                        Dim hours() As TextBox = {kinds.tx_gio1, kinds.tx_gio2, kinds.tx_gio3, kinds.tx_gio4, kinds.tx_gio5}
                        Dim minutes() As TextBox = {kinds.tx_phut1, kinds.tx_phut2, kinds.tx_phut3, kinds.tx_phut4, kinds.tx_phut5}
                        For i As Integer = 0 To 4
                            hours(i).Text = points(i, 0).ToString()
                            minutes(i).Text = points(i, 1).ToString()
                        Next
                        kinds.tx_gia1.Text = prices(0).ToString()
                        kinds.tx_gia2.Text = prices(1).ToString()
                        kinds.tx_gia3.Text = prices(2).ToString()
                        kinds.tx_gia4.Text = prices(3).ToString()
                        Press(kinds.bt_create)
                        kinds.Close()
                        Forms.QL_ban_hang.mm_khaibaophong.PerformClick()
                        Dim rooms As Phong = Forms.Phong
                        rooms.tx_creat_name_default.Text = "Phòng"
                        Press(rooms.bt_create)
                        rooms.cb_phong1.SelectedIndex = 0
                        rooms.cb_phong_so2.SelectedIndex = 59
                        rooms.cb_kindp2.SelectedIndex = 0
                        Press(rooms.bt_change2)
                        rooms.Close()
                    End Sub)
        program.WaitUntil(Function() Forms.QL_ban_hang.lbl_name_ban_60.Text = "Phòng 60" AndAlso Forms.QL_ban_hang.gr_phong.RowCount = 60)
    End Sub

    ''' <summary>QL hàng > Menu SP dịch vụ: a menu item of the group "Tất cả"; the main window's menu reloads when the form closes.</summary>
    Friend Sub AddItem(program As ProgramUnderTest, name As String, price As Double, quantity As Double, Optional code As String = "")
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                        Dim items As Tao_hang_moi = Forms.Tao_hang_moi
                        items.tx_select.Text = name
                        items.tx_dvt.Text = "Phần"
                        items.tx_gia.Text = price.ToString()
                        items.tx_soluong.Text = quantity.ToString()
                        items.tx_code.Text = code
                        Press(items.bt_add)
                        items.Close()
                    End Sub)
        program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(1).Value) = name))
    End Sub
End Module
