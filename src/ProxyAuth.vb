Public Class ProxyAuth
    Inherits Form
End Class
