' Stand-in for the receipt printer driver wrapper WLStarComm (a Star receipt/validation printer and the cash drawers
' it opens). There is no printer here: a print job's bytes go to a spool file named after the printer in the folder
' %TEMP%\WLStarComm, one file per job, where they can be read as the device would have received them.
Imports System.IO
Imports System.Text

Public Class WLStarComm

    Public Enum Protocols
        SerialAndUSB
        Ethernet
    End Enum

    ''' <summary>
    ''' The printer's drawer kick codes (Star line mode): BEL opens drawer 1, SUB drawer 2.
    ''' </summary>
    Public Enum PrinterCommands
        CashDrawer1Signal = 7
        CashDrawer2Signal = 26
    End Enum

    Private _job As MemoryStream

    Public Property Protocol As Protocols
    Public Property SpoolPrinter As String

    Public Sub StarComm_InitializePrintJob()
        _job = New MemoryStream()
    End Sub

    ''' <summary>
    ''' Adds text to the job, one byte per character (Latin-1), as the printer's code page takes it.
    ''' </summary>
    Public Sub StarComm_Output(ByVal text As String)
        Dim bytes As Byte() = Encoding.GetEncoding(28591).GetBytes(text)
        _job.Write(bytes, 0, bytes.Length)
    End Sub

    Public Sub StarComm_Command(ByVal command As PrinterCommands)
        _job.WriteByte(CByte(command))
    End Sub

    ''' <summary>
    ''' Sends the job to the device: here, writes it to the printer's spool file. Returns the file.
    ''' </summary>
    Public Function StarComm_Print() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "WLStarComm")
        Directory.CreateDirectory(folder)
        Dim printer As String = If(SpoolPrinter, "printer")
        For Each c As Char In Path.GetInvalidFileNameChars()
            printer = printer.Replace(c, "_"c)
        Next
        Dim file As String = Path.Combine(folder, printer & "-" & DateTime.Now.ToString("yyyyMMddHHmmssfff") & ".prn")
        IO.File.WriteAllBytes(file, _job.ToArray())
        _job = Nothing
        Return file
    End Function

End Class
