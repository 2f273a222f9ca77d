Public Class pr_sua_chua
    Inherits Form
End Class
