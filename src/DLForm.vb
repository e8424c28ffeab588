Public Class DLForm
    Inherits Form
    Public Sub New(ByVal tpFirm As Boolean)
    End Sub
End Class
