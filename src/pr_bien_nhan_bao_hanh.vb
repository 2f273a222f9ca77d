Public Class pr_bien_nhan_bao_hanh
    Inherits Form
End Class
