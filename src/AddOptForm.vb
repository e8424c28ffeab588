Public Class AddOptForm
    Inherits Form
    Public Enum OptTypeEnum
        EU
        DPF
        AIM
    End Enum
    Public OptType As OptTypeEnum
    Public lblSoftName As New Label
    Public lblComent As New Label
End Class
