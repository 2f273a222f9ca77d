' Sets the text of one of sixty numbered labels on the form from a position number, and runs
' Load_kind_phong once when the ti_load_kindphong timer fires. The two pieces share no state
' beyond the form's own controls. set_name_phong is a plain dispatch: the caller supplies a
' position and a string, and the matching lbl_name_ban_NN label receives the string. The timer
' handler is one-shot, so each Start of ti_load_kindphong leads to a single call to
' Load_kind_phong after the timer's interval.
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a 1-based position to the label with the matching two-digit suffix, so vitri_namep = 7
    ''' writes namep into lbl_name_ban_07 and vitri_namep = 60 writes it into lbl_name_ban_60; namep
    ''' is assigned as given, with no trimming or checks.
    ''' </summary>
    Private Sub set_name_phong(ByVal vitri_namep As Integer, ByVal namep As String)
        ' There is no Case Else, so a position of 0, a negative number or anything above 60
        ' matches nothing and returns silently, leaving every label as it was; handling more
        ' positions needs both a new label control and a new Case here.
        Select Case vitri_namep
            Case 1
                lbl_name_ban_01.Text = namep
            Case 2
                lbl_name_ban_02.Text = namep
            Case 3
                lbl_name_ban_03.Text = namep
            Case 4
                lbl_name_ban_04.Text = namep
            Case 5
                lbl_name_ban_05.Text = namep
            Case 6
                lbl_name_ban_06.Text = namep
            Case 7
                lbl_name_ban_07.Text = namep
            Case 8
                lbl_name_ban_08.Text = namep
            Case 9
                lbl_name_ban_09.Text = namep
            Case 10
                lbl_name_ban_10.Text = namep
            Case 11
                lbl_name_ban_11.Text = namep
            Case 12
                lbl_name_ban_12.Text = namep
            Case 13
                lbl_name_ban_13.Text = namep
            Case 14
                lbl_name_ban_14.Text = namep
            Case 15
                lbl_name_ban_15.Text = namep
            Case 16
                lbl_name_ban_16.Text = namep
            Case 17
                lbl_name_ban_17.Text = namep
            Case 18
                lbl_name_ban_18.Text = namep
            Case 19
                lbl_name_ban_19.Text = namep
            Case 20
                lbl_name_ban_20.Text = namep
            Case 21
                lbl_name_ban_21.Text = namep
            Case 22
                lbl_name_ban_22.Text = namep
            Case 23
                lbl_name_ban_23.Text = namep
            Case 24
                lbl_name_ban_24.Text = namep
            Case 25
                lbl_name_ban_25.Text = namep
            Case 26
                lbl_name_ban_26.Text = namep
            Case 27
                lbl_name_ban_27.Text = namep
            Case 28
                lbl_name_ban_28.Text = namep
            Case 29
                lbl_name_ban_29.Text = namep
            Case 30
                lbl_name_ban_30.Text = namep
            Case 31
                lbl_name_ban_31.Text = namep
            Case 32
                lbl_name_ban_32.Text = namep
            Case 33
                lbl_name_ban_33.Text = namep
            Case 34
                lbl_name_ban_34.Text = namep
            Case 35
                lbl_name_ban_35.Text = namep
            Case 36
                lbl_name_ban_36.Text = namep
            Case 37
                lbl_name_ban_37.Text = namep
            Case 38
                lbl_name_ban_38.Text = namep
            Case 39
                lbl_name_ban_39.Text = namep
            Case 40
                lbl_name_ban_40.Text = namep
            Case 41
                lbl_name_ban_41.Text = namep
            Case 42
                lbl_name_ban_42.Text = namep
            Case 43
                lbl_name_ban_43.Text = namep
            Case 44
                lbl_name_ban_44.Text = namep
            Case 45
                lbl_name_ban_45.Text = namep
            Case 46
                lbl_name_ban_46.Text = namep
            Case 47
                lbl_name_ban_47.Text = namep
            Case 48
                lbl_name_ban_48.Text = namep
            Case 49
                lbl_name_ban_49.Text = namep
            Case 50
                lbl_name_ban_50.Text = namep
            Case 51
                lbl_name_ban_51.Text = namep
            Case 52
                lbl_name_ban_52.Text = namep
            Case 53
                lbl_name_ban_53.Text = namep
            Case 54
                lbl_name_ban_54.Text = namep
            Case 55
                lbl_name_ban_55.Text = namep
            Case 56
                lbl_name_ban_56.Text = namep
            Case 57
                lbl_name_ban_57.Text = namep
            Case 58
                lbl_name_ban_58.Text = namep
            Case 59
                lbl_name_ban_59.Text = namep
            Case 60
                lbl_name_ban_60.Text = namep
        End Select
    End Sub

    ''' <summary>
    ''' Runs when ti_load_kindphong's interval elapses while the timer is enabled, so
    ''' Load_kind_phong is postponed until the interval after the timer is started.
    ''' </summary>
    Private Sub ti_load_kindphong_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_kindphong.Tick
        ' Stopping before the load makes the timer one-shot; without it Load_kind_phong would run
        ' again on every interval for as long as the timer stays enabled.
        ti_load_kindphong.Stop()
        Load_kind_phong()
    End Sub
End Class
