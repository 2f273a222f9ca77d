Public Class Vip_cus
    Inherits Form
End Class
