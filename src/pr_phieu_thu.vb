Public Class pr_phieu_thu
    Inherits Form
End Class
