Namespace BrateNo
''' <summary>
''' Represents a file or group of files which were collected during a batch 
''' scan.  The group of files will either represent a document or should be 
''' examined to possibly be assigned to various documents.
''' </summary>
Public Class ScanData
    Public GUID As String 'This will be the filename in the properties folder
    Public TempFilename As String 'This will be the full path of the file
    Public Barcode As Atalasoft.Barcoding.BarCode
    Public BarcodeData As String
    Public DocNumber As String
    Public DocID As Integer
    Public DocPages As Integer
    Public DeptCode As String
    Public DeptName As String
    Public Page As Integer
    Public RecordYear As String
    Public RecordMonth As String
    Public RecordDay As String
    ''' <summary>
    ''' Untyped Collection: ContainsException casts every item to ScanException, so adding any other
    ''' type makes it throw.
    ''' </summary>
    Public Exceptions As New Collection
    ''' <summary>
    ''' Stops at the first match; an empty collection returns False.
    ''' </summary>
    Friend Function ContainsException(ByVal type As ScanException.ExceptionType) As Boolean
        Dim found As Boolean = False
        For Each e As ScanException In Exceptions
            If e.Type = type Then
                found = True
                Exit For
            End If
        Next
        Return found
    End Function
End Class
End Namespace
