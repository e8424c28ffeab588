'Stand-in for My.Computer.Network.DownloadFile with showUI True: under Mono its progress dialog's
'constructor throws NullReferenceException. Compiled in only off Windows (HDM350.vbproj); it
'downloads the same file without the dialog.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Network As MonoNetwork
            Get
                Return New MonoNetwork()
            End Get
        End Property
    End Class

    Friend Class MonoNetwork
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(address As String, destinationFileName As String, userName As String, password As String, showUI As Boolean, connectionTimeout As Integer, overwrite As Boolean, onUserCancel As FileIO.UICancelOption)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite, onUserCancel)
        End Sub
    End Class
End Namespace
