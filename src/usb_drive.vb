Imports System.Management

'==============================================================================================================
'
' 機器(HDM350 の USB ディスク)の検出
'
'==============================================================================================================
Module usb_drive
    Public Const WM_DEVICECHANGE As Integer = &H219

    '機器の接続・取り外し時に別スレッドで実行: ドライブを取り直す
    Public Sub thread_GetWMI()
        ' A single reference assignment, so readers see either the old or the new drive string.
        USB_TPBOX_DRIVE = getWMIDriveInfo()
    End Sub

    'USB ディスクのドライブのルート(なし、または WMI が使えない場合 "")
    Public Function getWMIDriveInfo() As String
        Try
            ' Walks USB disk, then partition, then logical disk, and returns the first volume
            ' found, such as "E:\"; with several USB disks the first one in WMI's order wins. Any
            ' WMI error is swallowed and gives "", the same as no device.
            Using searcher As New ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive WHERE InterfaceType='USB'")
                For Each disk As ManagementObject In searcher.Get()
                    For Each part As ManagementObject In disk.GetRelated("Win32_DiskPartition")
                        For Each logical As ManagementObject In part.GetRelated("Win32_LogicalDisk")
                            Return logical("Name").ToString() & "\"
                        Next
                    Next
                Next
            End Using
        Catch ex As Exception
        End Try
        Return ""
    End Function
End Module
