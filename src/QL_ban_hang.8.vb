' Builds the product lists on this form by walking the in-memory table dt_search_fast row by row
' and copying matching rows into a grid: grv_menu for the sales screen and grv_menu_kho for the
' stock screen. A row matches when the group name label is empty or "Tất cả", or when its nhom
' equals the group code label. It must also pass the language check: the combo is at index 0, or
' the row's name2 is longer than one character. Prices pass through the fields sothuc1 and
' sothuc2, and stock colouring reads bole_alert, alert_hight and alert_low; all of these are held
' outside the two methods. dt_search_fast and the group labels must be set before either method
' runs, because each one clears its grid first and rebuilds it only from that table.
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills grv_menu from dt_search_fast, filtered by group and display language, then shows the
    ''' first item's picture. An exception is shown in a message and leaves a cleared or partly
    ''' filled grid.
    ''' </summary>
    Private Sub Load_menu_nhom_click_fast()
        Try
            ' Clearing first makes the grid's row indexes start at 0, so the counter dem can
            ' address the row just added with Rows(dem).
            grv_menu.Rows.Clear()
            ' dem counts rows actually written to the grid and differs from the table index n
            ' whenever rows are skipped; anh holds the stock quantity for the threshold test.
            Dim dem As Integer, anh As Double
            dem = 0
            ' With an empty table the grid stays empty, and the picture and selection labels keep
            ' whatever they showed before.
            If dt_search_fast.Rows.Count > 0 Then
                ' Grid rows keep the table's order, so the first matching table row becomes row 0
                ' and the default selection below.
                For n As Int32 = 0 To dt_search_fast.Rows.Count - 1
                    ' An empty label or "Tất cả" turns the group filter off, so every row is a
                    ' candidate and only the language check remains.
                    If lbl_name_nhom.Text = "" Or lbl_name_nhom.Text = "Tất cả" Then 'neu la group khach hangf tim kiem nhom la rong thi lay het noi dung
                        ' Index 0 shows the name column. Any other index shows name2 and keeps a
                        ' row only when that text has more than one character.
                        If cb_langue.SelectedIndex = 0 Then
                            ' Rows.Add appends one row. dem was advanced once for each earlier
                            ' add, so Rows(dem) below is this new row.
                            grv_menu.Rows.Add()
                            ' Format with an empty pattern turns the value into text and CDbl
                            ' reads it back as a number. Any value that cannot be read this way
                            ' raises an exception, and the Catch then shows it and ends the fill,
                            ' keeping only the rows added so far.
                            sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                            ' The wholesale price goes through the same text round trip as the
                            ' retail price; a failure here also leaves a blank row already added.
                            sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                            grv_menu.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                            grv_menu.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                            ' Cell 2 keeps the image file path. After the loop, the path in row 0
                            ' is used to load the picture.
                            grv_menu.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                            grv_menu.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                            grv_menu.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                            grv_menu.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                            ' The "#,#" pattern groups thousands and drops decimals by rounding,
                            ' so 1234567.6 shows as 1,234,568 with the culture's separator. A zero
                            ' price shows as an empty cell, because "#" prints no digit for zero.
                            grv_menu.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                            grv_menu.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                            grv_menu.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                            ' Cell 9 carries ct. The stock check below reads ct from the table,
                            ' not from this cell.
                            grv_menu.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("ct")
                            'tồn kho
                            If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                ' sothuc1 is reused for the quantity only after both prices have
                                ' been written to cells 6 and 7. Moving this above those lines
                                ' would show the quantity as the price.
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                anh = sothuc1
                                If anh > alert_hight Then
                                    grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                ElseIf anh < alert_low Then
                                    grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                End If
                            End If
                            ' dem advances only after a row is filled, so it always equals the
                            ' number of rows in the grid.
                            dem = dem + 1
                        Else
                            ' name2 is turned into a string first, so a one-character value such
                            ' as "A" or an empty value drops the row entirely in this language.
                            If dt_search_fast.Rows(n)("name2").ToString.Length > 1 Then
                                grv_menu.Rows.Add()
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                grv_menu.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                ' The non-default language writes name2 into the name column. All
                                ' other cells follow the same layout as the first branch.
                                grv_menu.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name2")
                                grv_menu.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                grv_menu.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                grv_menu.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                grv_menu.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                grv_menu.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                grv_menu.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                grv_menu.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                grv_menu.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("ct")
                                'tồn kho
                                If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                    anh = sothuc1
                                    If anh > alert_hight Then
                                        grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                    ElseIf anh < alert_low Then
                                        grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                    End If
                                End If
                                dem = dem + 1
                            End If
                        End If
                    Else
                        'tim kiem theo ma nhom cu dong menu
                        If dt_search_fast.Rows(n)("nhom").ToString = lbl_ms_nhom.Text Then
                            ' Reached only when the row's nhom text equals lbl_ms_nhom.Text
                            ' exactly. A group code with extra spaces or different letter case
                            ' matches nothing, and the grid ends up empty.
                            If cb_langue.SelectedIndex = 0 Then
                                grv_menu.Rows.Add()
                                ' Prices are converted before any cell is written, so a price that
                                ' cannot be read leaves this new row blank when the Catch stops
                                ' the fill.
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                grv_menu.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                grv_menu.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                                grv_menu.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                grv_menu.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                grv_menu.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                grv_menu.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                grv_menu.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                grv_menu.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                grv_menu.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                grv_menu.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("ct")
                                'tồn kho
                                If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                    anh = sothuc1
                                    If anh > alert_hight Then
                                        grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                    ElseIf anh < alert_low Then
                                        grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                    End If
                                End If
                                dem = dem + 1
                            Else
                                ' Inside a chosen group, the same name2 length rule as the
                                ' ungrouped branch decides whether the row appears.
                                If dt_search_fast.Rows(n)("name2").ToString.Length > 1 Then
                                    grv_menu.Rows.Add()
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                    sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                    grv_menu.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                    grv_menu.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name2")
                                    grv_menu.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                    grv_menu.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                    grv_menu.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                    grv_menu.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                    grv_menu.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                    grv_menu.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                    grv_menu.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                    grv_menu.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("ct")
                                    'tồn kho
                                    If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                        sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                        anh = sothuc1
                                        If anh > alert_hight Then
                                            grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                        ElseIf anh < alert_low Then
                                            grv_menu.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                        End If
                                    End If
                                    dem = dem + 1
                                End If
                            End If
                        End If
                    End If
                Next
                ' After filling, row 0 is treated as the current choice: its picture is shown and
                ' its code and row index go into the selection labels.
                If grv_menu.RowCount > 0 Then
                    ' The cell holds whatever the table's images column held. A DBNull value turns
                    ' into an empty string, which FileExists reports as missing, so the picture is
                    ' cleared instead of loaded.
                    If FileIO.FileSystem.FileExists(grv_menu.Rows(0).Cells(2).Value.ToString()) = True Then
                        ' Load reads the file at once, so a file that exists but is not an image
                        ' throws, and the Catch reports it after the grid is already filled.
                        PictureBox1.Load(grv_menu.Rows(0).Cells(2).Value.ToString())
                        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        PictureBox1.ImageLocation = ""
                    End If
                    ' The selected item code comes from cell 0 of the first row. That row is also
                    ' the one whose picture was just handled.
                    lbl_ms_mon_chon.Text = grv_menu.Rows(0).Cells(0).Value.ToString
                    ' The integer 0 is converted to the text "0", the grid index of the selected
                    ' row.
                    lbl_ms_dong_menu_chon.Text = 0
                End If
            End If
            ' Every row gets height 45. This step sits outside the table check, so it also runs
            ' after a clear with no rows, and then does nothing.
            If grv_menu.RowCount > 0 Then
                For n As Int32 = 0 To grv_menu.RowCount - 1
                    Dim rowss As DataGridViewRow = grv_menu.Rows(n)
                    rowss.Height = 45
                Next
            End If
        Catch ex As Exception
            ' The error text is only shown, not rethrown, so callers continue with whatever rows
            ' were added before the failure.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills grv_menu_kho from the same search table and with the same filters as the sales list,
    ''' using lbl_name_nhom_kho and lbl_ms_nhom_kho for the group. It sets no picture or selection
    ''' labels and row heights are left unchanged. Errors are shown the same way.
    ''' </summary>
    Private Sub Load_menu_nhom_kho_click_fast()
        Try
            ' The stock grid is rebuilt from the same dt_search_fast table. A search that refills
            ' that table therefore changes both grids the next time each method runs.
            grv_menu_kho.Rows.Clear()
            Dim dem As Integer
            dem = 0
            If dt_search_fast.Rows.Count > 0 Then
                For n As Int32 = 0 To dt_search_fast.Rows.Count - 1
                    Dim anh As Double
                    ' The stock screen has its own group labels, so its filter can differ from the
                    ' sales grid while both read the same rows.
                    If lbl_name_nhom_kho.Text = "" Or lbl_name_nhom_kho.Text = "Tất cả" Then 'neu la group khach hangf tim kiem nhom la rong thi lay het noi dung
                        If cb_langue.SelectedIndex = 0 Then
                            grv_menu_kho.Rows.Add()
                            ' The prices are read back with CDbl as in the sales list. An
                            ' unreadable value stops this fill at the current row.
                            sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                            sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                            grv_menu_kho.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                            grv_menu_kho.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                            grv_menu_kho.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                            grv_menu_kho.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                            grv_menu_kho.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                            grv_menu_kho.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                            grv_menu_kho.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                            grv_menu_kho.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                            grv_menu_kho.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                            ' Here cell 9 carries the group code nhom instead of ct. Code that
                            ' reads column 9 must therefore tell the two grids apart.
                            grv_menu_kho.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("nhom")
                            'tồn kho
                            If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                anh = sothuc1
                                If anh > alert_hight Then
                                    grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                ElseIf anh < alert_low Then
                                    grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                End If
                            End If
                            ' As in the sales list, dem matches the grid's row count after each
                            ' added row.
                            dem = dem + 1
                        Else
                            ' The name2 length check decides whether this row is kept when the
                            ' language combo is not at index 0.
                            If dt_search_fast.Rows(n)("name2").ToString.Length > 1 Then
                                grv_menu_kho.Rows.Add()
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                grv_menu_kho.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                grv_menu_kho.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                                grv_menu_kho.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                grv_menu_kho.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                grv_menu_kho.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                grv_menu_kho.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                grv_menu_kho.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                grv_menu_kho.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                grv_menu_kho.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                grv_menu_kho.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("nhom")
                                'tồn kho
                                If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                    anh = sothuc1
                                    If anh > alert_hight Then
                                        grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                    ElseIf anh < alert_low Then
                                        grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                    End If
                                End If
                                dem = dem + 1
                            End If
                        End If
                    Else
                        ' The row's nhom must equal lbl_ms_nhom_kho.Text exactly for it to appear
                        ' while a stock group is chosen.
                        If dt_search_fast.Rows(n)("nhom").ToString = lbl_ms_nhom_kho.Text Then
                            If cb_langue.SelectedIndex = 0 Then
                                grv_menu_kho.Rows.Add()
                                sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                grv_menu_kho.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                grv_menu_kho.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                                grv_menu_kho.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                grv_menu_kho.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                grv_menu_kho.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                grv_menu_kho.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                grv_menu_kho.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                grv_menu_kho.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                grv_menu_kho.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                grv_menu_kho.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("nhom")
                                'tồn kho
                                If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                    ' The same thresholds as the sales grid are used, so an item
                                    ' coloured red there is also red here whenever both grids hold
                                    ' it.
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                    anh = sothuc1
                                    If anh > alert_hight Then
                                        grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                    ElseIf anh < alert_low Then
                                        grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                    End If
                                End If
                                dem = dem + 1
                            Else
                                ' Inside a chosen stock group, the language rule still drops rows
                                ' whose name2 has one character or less.
                                If dt_search_fast.Rows(n)("name2").ToString.Length > 1 Then
                                    grv_menu_kho.Rows.Add()
                                    sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("gia"), ""))
                                    sothuc2 = CDbl(Format(dt_search_fast.Rows(n)("giasi"), ""))
                                    grv_menu_kho.Rows(dem).Cells(0).Value = dt_search_fast.Rows(n)("ms")
                                    grv_menu_kho.Rows(dem).Cells(1).Value = dt_search_fast.Rows(n)("name")
                                    grv_menu_kho.Rows(dem).Cells(2).Value = dt_search_fast.Rows(n)("images")
                                    grv_menu_kho.Rows(dem).Cells(3).Value = dt_search_fast.Rows(n)("code_hang")
                                    grv_menu_kho.Rows(dem).Cells(4).Value = dt_search_fast.Rows(n)("code")
                                    grv_menu_kho.Rows(dem).Cells(5).Value = dt_search_fast.Rows(n)("dvt")
                                    grv_menu_kho.Rows(dem).Cells(6).Value = Format(sothuc1, "#,#")
                                    grv_menu_kho.Rows(dem).Cells(7).Value = Format(sothuc2, "#,#")
                                    grv_menu_kho.Rows(dem).Cells(8).Value = dt_search_fast.Rows(n)("soluong")
                                    grv_menu_kho.Rows(dem).Cells(9).Value = dt_search_fast.Rows(n)("nhom")
                                    'tồn kho
                                    If bole_alert = True And dt_search_fast.Rows(n)("ct").ToString <> "1" Then
                                        sothuc1 = CDbl(Format(dt_search_fast.Rows(n)("soluong"), ""))
                                        anh = sothuc1
                                        If anh > alert_hight Then
                                            grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Green
                                        ElseIf anh < alert_low Then
                                            grv_menu_kho.Rows(dem).DefaultCellStyle.ForeColor = Color.Red
                                        End If
                                    End If
                                    dem = dem + 1
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' The message is shown and the method ends; no picture, selection label or row height
            ' is touched on either path.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
