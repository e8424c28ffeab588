Public Class SetLimit
    Inherits Form
End Class
