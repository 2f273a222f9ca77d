Public Class pr_xuat_kho
    Inherits Form
    Friend tx_name As New TextBox, tx_diachi As New TextBox, tx_dt As New TextBox
    Friend grv_bill As New DataGridView
    Friend ti_print As New Timer
End Class
