Imports System.Management

Namespace BrateNo
Public Class WMIPrinter
    Public Shared Function GetDriverName(printerName As String) As String
        Dim driverName As String = String.Empty
        Try
            Dim oSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Printer")

            For Each oItem As ManagementObject In oSearcher.Get()
                If oItem("Name") = printerName Then
                    driverName = CStr(oItem("DriverName"))
                End If
            Next

        Catch exception As System.Exception
        End Try

        Return driverName
    End Function
End Class
End Namespace
