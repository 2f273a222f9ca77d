' Computes a time-based charge for the span from ti_batdau to ti_ketthuc and writes it, rounded to
' the nearest thousand, into tx_tien_gio. When both grids have rows, the elapsed hours are split
' over four consecutive price segments taken from the gr_kindphong row that matches the current
' gr_phong row: band 1 at gia1, the gap up to band 2 at gia2, band 2 at gia3, and everything after
' band 2 at gia4. Each segment's amount, label and duration goes into the shared fields
' tien_kh1..4, title_kh1..4 and gio_kh1..4. The end time is read from the database server clock
' first when bolen is True and tamtinh_bolen is 0.
Imports System.Data.SqlClient
Partial Public Class QL_ban_hang
    Inherits Form

    Private Sub tinh_tien_gio()
        ' Any exception ends the method with a message, and tx_tien_gio.Text is cleared.
        Try
            ' Only the title fields are reset here. tien_kh1..4 and gio_kh1..4 keep values from an
            ' earlier call unless the branch taken below overwrites them.
            title_kh1 = ""
            title_kh2 = ""
            title_kh3 = ""
            title_kh4 = ""

            ' Otherwise ti_ketthuc keeps whatever value the class already holds, so a caller that
            ' fixes the end time is not overridden by the server clock.
            If bolen = True And tamtinh_bolen = 0 Then
                sqlStr = "Select getdate()"
                sqlCnn = New SqlConnection(sqlconec)
                sqlCmd = New SqlCommand(sqlStr, sqlCnn)
                Try
                    sqlCnn.Open()
                    ' ExecuteScalar returns the server's getdate() value, so the end time follows
                    ' the database clock rather than the local one.
                    ti_ketthuc = sqlCmd.ExecuteScalar()
                Finally
                    ' Finally closes the shared connection even when the query fails. The
                    ' exception still propagates to the outer Catch.
                    sqlCnn.Close()
                End Try
            End If
            Dim khoangcach As New TimeSpan
            Dim thoigian As Double
            ' Subtracting the two Date values gives a TimeSpan. Its Days, Hours and Minutes are
            ' used below, and seconds are dropped.
            khoangcach = (ti_ketthuc - ti_batdau)
            Dim sngay As Integer = 0
            Dim sgio As Integer = 0
            Dim sphut As Integer = 0
            Dim giottt_kh1, giottt_kh2 As Double
            giottt_kh1 = 0
            giottt_kh2 = 0
            Dim sotien As Double = 0
            thoigian = 0
            ' Each component passes through ToString and is implicitly converted back to Integer
            ' on assignment.
            sngay = khoangcach.Days.ToString
            sgio = khoangcach.Hours.ToString
            sphut = khoangcach.Minutes.ToString
            If (gr_phong.RowCount > 0 And gr_kindphong.RowCount > 0) Then
                ' Elapsed time is converted to decimal hours, for example 2 h 45 min gives 2 +
                ' 45/60 = 2.75.
                giottt_kh1 = sngay * 24 + sgio + sphut / 60
                ' Rounds to two decimals. A 20-minute stay gives 0.333… and becomes 0.33, and
                ' every segment charge below uses this rounded figure.
                giottt_kh1 = Math.Round(Val(giottt_kh1), 2)
                Dim trong_gio1_bd, trong_gio2_bd As Integer
                Dim trong_phut1_bd, trong_phut2_bd As Integer
                Dim trong_gio1_kt, trong_gio2_kt As Integer
                Dim trong_phut1_kt, trong_phut2_kt As Integer
                Dim gio_vao_hom_truoc, phut_vao_hom_truoc As Integer
                ' Scans every row. If several rows match, the last one wins. If none matches, the
                ' band limits stay 0 and gia1..gia4 keep their previous values.
                For i = 0 To gr_kindphong.RowCount - 1
                    ' vitri is used as a 1-based position in gr_phong. A value of 0 or one past
                    ' the last row throws, and the outer Catch handles it.
                    If gr_phong.Rows(vitri - 1).Cells(1).Value = gr_kindphong.Rows(i).Cells(0).Value Then
                        trong_gio1_bd = gr_kindphong.Rows(i).Cells(2).Value
                        trong_phut1_bd = gr_kindphong.Rows(i).Cells(3).Value
                        trong_gio1_kt = gr_kindphong.Rows(i).Cells(4).Value
                        trong_phut1_kt = gr_kindphong.Rows(i).Cells(5).Value
                        trong_gio2_bd = gr_kindphong.Rows(i).Cells(6).Value
                        trong_phut2_bd = gr_kindphong.Rows(i).Cells(7).Value
                        trong_gio2_kt = gr_kindphong.Rows(i).Cells(8).Value
                        trong_phut2_kt = gr_kindphong.Rows(i).Cells(9).Value
                        gio_vao_hom_truoc = gr_kindphong.Rows(i).Cells(10).Value
                        phut_vao_hom_truoc = gr_kindphong.Rows(i).Cells(11).Value
                        ' Columns 12–15 hold the four per-hour prices, one for each consecutive
                        ' segment charged below.
                        gia1 = gr_kindphong.Rows(i).Cells(12).Value
                        gia2 = gr_kindphong.Rows(i).Cells(13).Value
                        gia3 = gr_kindphong.Rows(i).Cells(14).Value
                        gia4 = gr_kindphong.Rows(i).Cells(15).Value
                    End If
                Next


                ' In VB, And binds tighter than Or, so this reads as (start inside band 1 on the
                ' same day) Or (band 1 crosses midnight And start is on either side of it). Only
                ' the start hour is compared with the band start, because trong_phut1_bd is not
                ' consulted.
                If (ti_batdau.Hour >= trong_gio1_bd And (ti_batdau.Hour < trong_gio1_kt Or (ti_batdau.Hour = trong_gio1_kt And ti_batdau.Minute <= trong_phut1_kt))) Or trong_gio1_bd > trong_gio1_kt And (ti_batdau.Hour >= trong_gio1_bd Or ti_batdau.Hour < trong_gio1_kt Or (ti_batdau.Hour = trong_gio1_kt And ti_batdau.Minute <= trong_phut1_kt)) Then
                    ' getkhoang's result is treated as the hours left in band 1 from the start
                    ' time and is compared directly with giottt_kh1.
                    thoigian = getkhoang(ti_batdau.Hour, ti_batdau.Minute, trong_gio1_kt, trong_phut1_kt)
                    If giottt_kh1 <= thoigian Then
                        tien_kh1 = giottt_kh1 * gia1
                        sotien = tien_kh1
                        title_kh1 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                        ' + binds tighter than &, so 1 day 3 h 5 min gives 27 + 24 = 51 and the
                        ' string "51giờ5".
                        gio_kh1 = sngay * 24 + sgio & "giờ" & sphut
                    Else
                        ' The hours spent in band 1 are removed, and the remainder moves on to the
                        ' gap segment that runs from band 1's end to band 2's start.
                        giottt_kh1 = giottt_kh1 - thoigian
                        Dim thoigian2 As Double
                        thoigian2 = getkhoang(trong_gio1_kt, trong_phut1_kt, trong_gio2_bd, trong_phut2_bd)
                        If giottt_kh1 <= thoigian2 Then
                            tien_kh1 = thoigian * gia1
                            tien_kh2 = giottt_kh1 * gia2
                            sotien = tien_kh1 + tien_kh2
                            Dim sogio, sophut As Integer
                            title_kh1 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio1_kt & "h" & trong_phut1_kt & ")"
                            ' The duration is split into whole hours and minutes. For 1.33 h,
                            ' sogio is 1 and sophut is 0.33*60 = 19.8, which rounds to 20 on
                            ' assignment to Integer.
                            sogio = Int(thoigian)
                            sophut = (thoigian - sogio) * 60
                            gio_kh1 = sogio & "giờ" & sophut
                            title_kh2 = "Tiền giờ (" & trong_gio1_kt & "h" & trong_phut1_kt & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                            sogio = Int(giottt_kh1)
                            sophut = (giottt_kh1 - sogio) * 60
                            gio_kh2 = sogio & "giờ" & sophut
                        Else
                            ' The stay outlasts the gap as well, so the remaining hours continue
                            ' into band 2.
                            giottt_kh1 = giottt_kh1 - thoigian2
                            Dim thoigian3 As Double
                            thoigian3 = getkhoang(trong_gio2_bd, trong_phut2_bd, trong_gio2_kt, trong_phut2_kt)
                            If giottt_kh1 <= thoigian3 Then
                                tien_kh1 = thoigian * gia1
                                tien_kh2 = thoigian2 * gia2
                                tien_kh3 = giottt_kh1 * gia3
                                sotien = tien_kh1 + tien_kh2 + tien_kh3
                                Dim sogio, sophut As Integer
                                title_kh1 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio1_kt & "h" & trong_phut1_kt & ")"
                                sogio = Int(thoigian)
                                sophut = (thoigian - sogio) * 60
                                gio_kh1 = sogio & "giờ" & sophut
                                title_kh2 = "Tiền giờ (" & trong_gio1_kt & "h" & trong_phut1_kt & " - " & trong_gio2_bd & "h" & trong_phut2_bd & ")"
                                sogio = Int(thoigian2)
                                sophut = (thoigian2 - sogio) * 60
                                gio_kh2 = sogio & "giờ" & sophut
                                title_kh3 = "Tiền giờ (" & trong_gio2_bd & "h" & trong_phut2_bd & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                                sogio = Int(giottt_kh1)
                                sophut = (giottt_kh1 - sogio) * 60
                                gio_kh3 = sogio & "giờ" & sophut
                            Else
                                ' Whatever is left after band 2 ends is charged entirely at gia4.
                                ' The segments do not wrap around to band 1 on a following day.
                                giottt_kh1 = giottt_kh1 - thoigian3
                                tien_kh1 = thoigian * gia1
                                tien_kh2 = thoigian2 * gia2
                                tien_kh3 = thoigian3 * gia3
                                tien_kh4 = giottt_kh1 * gia4
                                sotien = tien_kh1 + tien_kh2 + tien_kh3 + tien_kh4
                                Dim sogio, sophut As Integer
                                title_kh1 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio1_kt & "h" & trong_phut1_kt & ")"
                                sogio = Int(thoigian)
                                sophut = (thoigian - sogio) * 60
                                gio_kh1 = sogio & "giờ" & sophut
                                title_kh2 = "Tiền giờ (" & trong_gio1_kt & "h" & trong_phut1_kt & " - " & trong_gio2_bd & "h" & trong_phut2_bd & ")"
                                sogio = Int(thoigian2)
                                sophut = (thoigian2 - sogio) * 60
                                gio_kh2 = sogio & "giờ" & sophut
                                title_kh3 = "Tiền giờ (" & trong_gio2_bd & "h" & trong_phut2_bd & " - " & trong_gio2_kt & "h" & trong_phut2_kt & ")"
                                sogio = Int(thoigian3)
                                sophut = (thoigian3 - sogio) * 60
                                gio_kh3 = sogio & "giờ" & sophut
                                title_kh4 = "Tiền giờ (" & trong_gio2_kt & "h" & trong_phut2_kt & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                                sogio = Int(giottt_kh1)
                                sophut = (giottt_kh1 - sogio) * 60
                                gio_kh4 = sogio & "giờ" & sophut
                            End If

                        End If
                    End If
                ElseIf (ti_batdau.Hour >= trong_gio1_kt And (ti_batdau.Hour < trong_gio2_bd Or (ti_batdau.Hour = trong_gio2_bd And ti_batdau.Minute <= trong_phut2_bd))) Or trong_gio1_kt > trong_gio2_bd And (ti_batdau.Hour >= trong_gio1_kt Or ti_batdau.Hour < trong_gio2_bd Or (ti_batdau.Hour = trong_gio2_bd And ti_batdau.Minute <= trong_phut2_bd)) Then
                    thoigian = getkhoang(ti_batdau.Hour, ti_batdau.Minute, trong_gio2_bd, trong_phut2_bd)
                    If giottt_kh1 <= thoigian Then
                        tien_kh2 = giottt_kh1 * gia2
                        sotien = tien_kh2
                        title_kh2 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                        gio_kh2 = sngay * 24 + sgio & "giờ" & sphut
                    Else
                        giottt_kh1 = giottt_kh1 - thoigian
                        Dim thoigian2 As Double
                        thoigian2 = getkhoang(trong_gio2_bd, trong_phut2_bd, trong_gio2_kt, trong_phut2_kt)
                        If giottt_kh1 <= thoigian2 Then
                            tien_kh2 = thoigian * gia2
                            tien_kh3 = giottt_kh1 * gia3
                            sotien = tien_kh2 + tien_kh3
                            Dim sogio, sophut As Integer
                            title_kh2 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio2_bd & "h" & trong_phut2_bd & ")"
                            sogio = Int(thoigian)
                            sophut = (thoigian - sogio) * 60
                            gio_kh2 = sogio & "giờ" & sophut
                            title_kh3 = "Tiền giờ (" & trong_gio2_bd & "h" & trong_phut2_bd & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                            sogio = Int(giottt_kh1)
                            sophut = (giottt_kh1 - sogio) * 60
                            gio_kh3 = sogio & "giờ" & sophut
                        Else
                            ' Hours beyond band 2's end go to the fourth segment at gia4.
                            giottt_kh1 = giottt_kh1 - thoigian2
                            tien_kh2 = thoigian * gia2
                            tien_kh3 = thoigian2 * gia3
                            tien_kh4 = giottt_kh1 * gia4
                            sotien = tien_kh2 + tien_kh3 + tien_kh4
                            Dim sogio, sophut As Integer
                            title_kh2 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio2_bd & "h" & trong_phut2_bd & ")"
                            sogio = Int(thoigian)
                            sophut = (thoigian - sogio) * 60
                            gio_kh2 = sogio & "giờ" & sophut
                            title_kh3 = "Tiền giờ (" & trong_gio2_bd & "h" & trong_phut2_bd & " - " & trong_gio2_kt & "h" & trong_phut2_kt & ")"
                            sogio = Int(thoigian2)
                            sophut = (thoigian2 - sogio) * 60
                            gio_kh3 = sogio & "giờ" & sophut
                            title_kh4 = "Tiền giờ (" & trong_gio2_kt & "h" & trong_phut2_kt & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                            sogio = Int(giottt_kh1)
                            sophut = (giottt_kh1 - sogio) * 60
                            gio_kh4 = sogio & "giờ" & sophut
                        End If
                    End If
                ElseIf (ti_batdau.Hour >= trong_gio2_bd And (ti_batdau.Hour < trong_gio2_kt Or (ti_batdau.Hour = trong_gio2_kt And ti_batdau.Minute <= trong_phut2_kt))) Or trong_gio2_bd > trong_gio2_kt And (ti_batdau.Hour >= trong_gio2_bd Or ti_batdau.Hour < trong_gio2_kt Or (ti_batdau.Hour = trong_gio2_kt And ti_batdau.Minute <= trong_phut2_kt)) Then
                    thoigian = getkhoang(ti_batdau.Hour, ti_batdau.Minute, trong_gio2_kt, trong_phut2_kt)
                    If giottt_kh1 <= thoigian Then
                        tien_kh3 = giottt_kh1 * gia3
                        sotien = tien_kh3
                        title_kh3 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                        gio_kh3 = sngay * 24 + sgio & "giờ" & sphut
                    Else
                        ' For example, a stay of 3.5 h that starts with 1.5 h left in band 2 is
                        ' charged 1.5*gia3 + 2.0*gia4.
                        giottt_kh1 = giottt_kh1 - thoigian
                        tien_kh3 = thoigian * gia3
                        tien_kh4 = giottt_kh1 * gia4
                        sotien = tien_kh3 + tien_kh4
                        Dim sogio, sophut As Integer
                        title_kh3 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & trong_gio2_kt & "h" & trong_phut2_kt & ")"
                        sogio = Int(thoigian)
                        sophut = (thoigian - sogio) * 60
                        gio_kh3 = sogio & "giờ" & sophut
                        title_kh4 = "Tiền giờ (" & trong_gio2_kt & "h" & trong_phut2_kt & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                        sogio = Int(giottt_kh1)
                        sophut = (giottt_kh1 - sogio) * 60
                        gio_kh4 = sogio & "giờ" & sophut
                    End If
                Else
                    ' Used when the start matches none of the windows, including the case where no
                    ' gr_kindphong row matched and all limits are 0. The whole stay is charged at
                    ' gia4.
                    tien_kh4 = giottt_kh1 * gia4
                    sotien = tien_kh4
                    title_kh4 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                    gio_kh4 = sngay * 24 + sgio & "giờ" & sphut
                End If

                ' Rounds to the nearest thousand. Math.Round rounds halves to even, so 137,500
                ' gives 138,000 and 136,500 gives 136,000.
                sotien = Math.Round(Val(sotien / 1000), 0) * 1000
                ' The Double is converted to text implicitly, so the box receives the plain number
                ' without separators.
                tx_tien_gio.Text = sotien
            Else
                ' This path runs when either grid is empty, and the whole stay is charged at a
                ' single rate. 200000 per hour is used when gr_kindphong has no rows, so 1.5 h
                ' gives 300,000.
                Dim gio_rieng As Double = 200000
                giottt_kh1 = sngay * 24 + sgio + sphut / 60
                giottt_kh1 = Math.Round(Val(giottt_kh1), 2)
                If gr_kindphong.RowCount > 0 Then
                    ' Uses column 12 of the first row, the same column that holds gia1 in the
                    ' banded calculation, without matching it to a gr_phong row.
                    gio_rieng = gr_kindphong.Rows(0).Cells(12).Value
                End If
                tien_kh1 = giottt_kh1 * gio_rieng
                sotien = tien_kh1
                title_kh1 = "Tiền giờ (" & ti_batdau.Hour & "h" & ti_batdau.Minute & " - " & ti_ketthuc.Hour & "h" & ti_ketthuc.Minute & ")"
                gio_kh1 = sngay * 24 + sgio & "giờ" & sphut
                ' Applies the same round-to-thousand step as the banded path, so both paths give
                ' comparable totals.
                sotien = Math.Round(Val(sotien / 1000), 0) * 1000
                tx_tien_gio.Text = sotien
            End If


        Catch ex As Exception
            ' Clearing the box means a failed calculation leaves no stale amount on screen. The
            ' shared tien_kh and gio_kh fields may still hold partial values.
            tx_tien_gio.Text = ""
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
