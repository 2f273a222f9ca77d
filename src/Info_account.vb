Public Class Info_account
    Inherits Form
End Class
