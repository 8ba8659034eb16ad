Namespace BrateNo
''' <summary>
''' A class which represents a file or page which needs some extra 
''' attention or input in order to succeed in logging. For example,
''' an image which doesn't have a barcode might be given a ScanException
''' object so someone (an operator or programmer) can manually assign it
''' to a document later.
''' </summary>
Public Class ScanException
    'This class represents something that went 
    'wrong with the scan.  It is kept as part of the ScanData object.
    Public Enum ActionEnum
        Skip
        Overwrite
        InterventionRequired
        ManualEntry
    End Enum
    Public DocNumber As String
    Public Page As Integer
    Public Type As ExceptionType
    Public Critical As Boolean 'Critical meaning that manual intervention is required
    Public GUID As String 'This will be the filename in the properties folder
    ''' <summary>
    ''' Defaults to Skip, the first member, when the caller never sets it.
    ''' </summary>
    Public Action As ActionEnum
    Public [Override] As Boolean
    Public Enum ExceptionType
        DocumentNotFound
        ImageAlreadyExists
        BarcodeNotFound
        MissingPage
        UnexpectedPage
    End Enum
    ''' <summary>
    ''' Only Type is set here; DocNumber stays Nothing, Page stays 0, and Critical and Override stay
    ''' False until the caller assigns them.
    ''' </summary>
    Sub New(ByVal ExcepType As ExceptionType)
        Type = ExcepType
    End Sub
End Class
End Namespace
