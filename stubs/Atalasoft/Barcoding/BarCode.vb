' Stand-in for the imaging toolkit's barcode type (Atalasoft.Barcoding); the program only declares a field of it.
Namespace Atalasoft.Barcoding

    ''' <summary>
    ''' A barcode found on a page (only declared by the program; nothing reads barcodes).
    ''' </summary>
    Public Class BarCode
    End Class

End Namespace
