''' <summary>
''' A voucher laid out as pr_phieu_chi with its own title, for which no table exists: it is typed
''' in and printed, nothing is saved, and the main window shows again when it closes. With
''' nothing to save, add_phieu answers True, so "In" prints.
''' </summary>
Public Class pr_bien_nhan_bao_hanh

    Public Overrides Function add_phieu() As Boolean
        Return True
    End Function
End Class
