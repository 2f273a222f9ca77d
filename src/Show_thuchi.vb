Public Class Show_thuchi
    Inherits Form
End Class
