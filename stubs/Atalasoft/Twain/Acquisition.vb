' Stand-in for the TWAIN scanning component (Atalasoft.Twain). There is no scanner here: the one device "scans"
' the image files of the folder named by the environment variable TWAIN_STANDIN_FOLDER in name order, one page
' per file and each page of a multi-page TIFF, raising ImageAcquired for each page and AcquireFinished at the
' end, as a scanner with a document feeder would. Without
' that folder there is no device. The device's scan settings are kept but change nothing in the pages.
Imports System.ComponentModel
Imports System.IO
Imports System.Linq

Namespace Atalasoft.Twain

    Public Enum CountryCode
        USA = 1
    End Enum

    Public Enum LanguageType
        EnglishUSA = 13
    End Enum

    <Flags>
    Public Enum TwainDataGroupFlags
        Control = 1
        Image = 2
        Audio = 4
    End Enum

    Public Enum DeviceCapability
        CAP_AUTOFEED
        ICAP_BRIGHTNESS
        ICAP_CONTRAST
        ICAP_FRAMES
        ICAP_THRESHOLD
    End Enum

    Public Enum StaticFrameSizeType
        None
        USLetter
        USLegal
    End Enum

    Public Enum FlipRotationMode
        Book
        Fanfold
    End Enum

    Public Enum DocumentFeederOrder
        FirstPageFirst
    End Enum

    Public Enum UnitType
        Inches
    End Enum

    Public Class TwainIdentity
        Public Property Country As CountryCode
        Public Property Info As String
        Public Property Language As LanguageType
        Public Property Manufacturer As String
        Public Property ProductFamily As String
        Public Property ProductName As String
        Public Property ProtocolMajor As Short
        Public Property ProtocolMinor As Short
        Public Property SupportedGroups As TwainDataGroupFlags
        Public Property VersionMajor As Short
        Public Property VersionMinor As Short
    End Class

    Public Class AcquireEventArgs
        Inherits EventArgs

        Friend Sub New(image As Bitmap)
            Me.Image = image
        End Sub

        Public ReadOnly Property Image As Bitmap
    End Class

    Public Class DocumentFeeder
        Public Property Enabled As Boolean
        Public Property PageOrder As DocumentFeederOrder
    End Class

    ''' <summary>
    ''' The folder scanner. It feeds every file, so it reports a document feeder and no other capability.
    ''' </summary>
    Public Class Device
        Private ReadOnly _owner As Acquisition
        Private ReadOnly _folder As String
        Private ReadOnly _identity As New TwainIdentity()
        Private _open As Boolean

        Friend Sub New(owner As Acquisition, folder As String)
            _owner = owner
            _folder = folder
            _identity.ProductName = "Folder scanner (" & folder & ")"
        End Sub

        Public ReadOnly Property Identity As TwainIdentity
            Get
                Return _identity
            End Get
        End Property

        Public ReadOnly Property DocumentFeeder As New DocumentFeeder()

        Public ReadOnly Property CanOpen As Boolean
            Get
                Return Not _open AndAlso Directory.Exists(_folder)
            End Get
        End Property

        Public Sub Open()
            _open = True
        End Sub

        Public Sub Close()
            _open = False
        End Sub

        Public Function QueryCapability(capability As DeviceCapability, canSet As Boolean) As Boolean
            Return capability = DeviceCapability.CAP_AUTOFEED
        End Function

        Public Property AutomaticBorderDetection As Boolean
        Public Property Brightness As Single
        Public Property Contrast As Single
        Public Property Threshold As Single
        Public Property DisplayProgressIndicator As Boolean
        Public Property DuplexEnabled As Boolean
        Public Property FlipRotation As FlipRotationMode
        Public Property Frame As RectangleF
        Public Property FrameSize As StaticFrameSizeType
        Public Property HideInterface As Boolean
        Public Property ModalAcquire As Boolean
        Public Property Units As UnitType

        ''' <summary>
        ''' Scans the folder: ImageAcquired for each page of each image file (name order), then AcquireFinished.
        ''' </summary>
        Public Sub Acquire()
            Dim files As IEnumerable(Of String) = Directory.GetFiles(_folder).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase)
            For Each file As String In files
                Dim pages As List(Of Bitmap)
                Try
                    Dim ms As MemoryStream = Imaging.ImageFile.ReadFile(file)
                    If Imaging.ImageFile.IsTiff(ms) Then
                        pages = Imaging.Codec.TiffCodec.ReadPages(ms)
                    Else
                        pages = New List(Of Bitmap) From {Imaging.ImageFile.Load(ms, 0)}
                    End If
                Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidDataException OrElse TypeOf ex Is OutOfMemoryException
                    Continue For    ' not an image file
                End Try
                For Each page As Bitmap In pages
                    _owner.RaiseImageAcquired(page)
                Next
            Next
            _owner.RaiseAcquireFinished()
        End Sub
    End Class

    Public Class DeviceCollection
        Private ReadOnly _devices As New List(Of Device)

        Friend Sub New(owner As Acquisition)
            Dim folder As String = Environment.GetEnvironmentVariable("TWAIN_STANDIN_FOLDER")
            If Not String.IsNullOrEmpty(folder) AndAlso Directory.Exists(folder) Then _devices.Add(New Device(owner, folder))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _devices.Count
            End Get
        End Property

        Public ReadOnly Property [Default] As Device
            Get
                Return If(_devices.Count > 0, _devices(0), Nothing)
            End Get
        End Property
    End Class

    Public Class Acquisition
        Inherits Component

        Public Event ImageAcquired(sender As Object, e As AcquireEventArgs)
        Public Event AcquireFinished As EventHandler

        Private ReadOnly _identity As New TwainIdentity()

        Public Sub New()
            Devices = New DeviceCollection(Me)
        End Sub

        Public ReadOnly Property ApplicationIdentity As TwainIdentity
            Get
                Return _identity
            End Get
        End Property

        Public ReadOnly Property Devices As DeviceCollection

        ''' <summary>
        ''' The window that scanner dialogs belong to.
        ''' </summary>
        Public Property Parent As Control

        ''' <summary>
        ''' Scans with the default device, as set up by the device itself.
        ''' </summary>
        Public Sub Acquire()
            If Devices.Default IsNot Nothing Then Devices.Default.Acquire()
        End Sub

        ''' <summary>
        ''' The source chooser: the folder scanner is the only source, so it stays chosen.
        ''' </summary>
        Public Sub ShowSelectSource()
        End Sub

        Friend Sub RaiseImageAcquired(image As Bitmap)
            RaiseEvent ImageAcquired(Me, New AcquireEventArgs(image))
        End Sub

        Friend Sub RaiseAcquireFinished()
            RaiseEvent AcquireFinished(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
