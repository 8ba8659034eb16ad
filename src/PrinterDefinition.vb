' Holds a printer name, paper source and paper size as strings, with the name alone used as
' display text. GetValue packs the three into one pipe-separated string, and SetValue splits such
' a string back into them.
Namespace BrateNo
Public Class PrinterDefinition
    Private mPrinterName As String
    Private mPaperSource As String
    Private mPaperSize As String

    Property PrinterName() As String
        Get
            Return mPrinterName
        End Get
        Set(ByVal value As String)
            mPrinterName = value
        End Set
    End Property
    Property PaperSource() As String
        Get
            Return mPaperSource
        End Get
        Set(ByVal value As String)
            mPaperSource = value
        End Set
    End Property
        Property PaperSize() As String
        Get
            Return mPaperSize
        End Get
        Set(ByVal value As String)
            mPaperSize = value
        End Set
    End Property

   

    'Display text
    Public Function GetDisplayText() As String
        Return mPrinterName 
    End Function

    Public Function GetValue() As String
        Dim mValue As String
        ' A part containing "|" yields more than three pieces, so SetValue would then reject its
        ' own output.
        mValue = mPrinterName & "|" & mPaperSource & "|" & mPaperSize
        Return mValue
    End Function

    Public Sub SetValue(ByVal Value As String)
        Dim mValueArray() As String = Value.Split(CChar("|"))
        ' Input that does not split into exactly three parts is ignored and the old values stay;
        ' "P|Tray 1" leaves all three fields unchanged.
        If (mValueArray.GetLength(0) = 3) Then
            mPrinterName = mValueArray(0)
            mPaperSource = mValueArray(1)
            mPaperSize = mValueArray(2)
        End If
    End Sub
End Class
End Namespace
