Public Class WifiConfig
    Inherits Form
End Class
