Public Class Them_nhom_hang
    Inherits Form
End Class
