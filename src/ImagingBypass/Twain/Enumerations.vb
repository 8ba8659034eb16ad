Namespace BrateNo.ImagingBypass.Twain
  ''' <summary>
  ''' Defines values used to specify a capability ID. 
  ''' </summary>
  Public Enum DeviceCapability

    ''' <summary>
    ''' This describes a value used to affect the gray content of an image
    ''' or in "threshholding" a bitonal image. In the case of "threshholding",
    ''' values from 0 - 255 can be used on a conversion from Gray or RGB
    ''' to a bitonal image. The value is inverted when mapped to the color table.
    ''' Zero maps to 1 = white and 255 maps to 0 = black. An example of the TWAIN code
    ''' that could be used is: 
    ''' twainSession.State(CapabilityIDs.ICAP_THRESHHOLD)
    ''' </summary>
    ICAP_THRESHOLD = 4387
    ''' <summary>
    ''' The brightness value (all hues or levels of [R, G, B]) directed by the application
    ''' The value can range from -1000 to +1000. A value of 0 is the middle 
    ''' of the range. If no "IType" value is specified, 0 shall be used. This is
    ''' CapabilityID is a fix or 16.16 value.
    ''' </summary>
    ICAP_BRIGHTNESS = 4353
    ''' <summary>
    ''' The contrast value (all hues or levels of [R, G, B]) as directed by the application.
    ''' The possible range of contrast values is -1000 to +1000 with a default (no
    ''' change) value of 0. Each +1 step should represent a 1 percent change in contrast.  
    ''' </summary>
    ICAP_CONTRAST = 4355
    ''' <summary>
    ''' The frames of the image to acquire.
    ''' </summary>
    ICAP_FRAMES = 4372
    ''' <summary>
    ''' This CapabilityID is used when a device has an ADF(Automatic Document Feeder).
    ''' </summary>
    CAP_AUTOFEED = 4103
  End Enum
  ''' <summary>
  ''' Sets the autodiscard mode.
  ''' </summary>
  Public Enum AutoDiscardMode As Integer
    ''' <summary>
    ''' Blank pages will be synchronously discarded. This is the default
    ''' behavior.
    ''' </summary>
    Auto = -1
  End Enum
  ''' <summary> 
  ''' Sets the pixel type setting.
  ''' </summary>
  Public Enum ImagePixelType
    ''' <summary>
    ''' Sets the pixel type to black and white.
    ''' </summary>
    BlackAndWhite = 0
  End Enum
  ''' <summary> 
  ''' Defines values used to specify a unit of measure. 
  ''' </summary> 
  Public Enum UnitType
    ''' <summary> 
    ''' Specifies inches as the unit of measure. 
    ''' </summary> 
    Inches = 0
  End Enum
  ''' <summary>
  ''' Specifies page sizes in US units.
  ''' </summary>
  Public Enum StaticFrameSizeType
    ''' <summary>
    ''' Letter, 8.5 x11 in. The 8.5 inches is specified first, then the height is specified.
    ''' </summary>
    LetterUS = 3
    ''' <summary>
    ''' Legal, 8.5 x 14 in. The 8.5 in is specified first, then the height is specified.
    ''' </summary>
    LegalUS = 4
  End Enum
  ''' <summary>
  ''' Specifies the TwainPro session order.
  ''' </summary>
  Public Enum DocumentFeederOrder
    ''' <summary>
    ''' The session returns the first page first.
    ''' </summary>
    FirstPageFirst = 0
  End Enum
  ''' <summary>
  ''' Used to auto-rotate scanner images.
  ''' </summary>
  Public Enum FlipRotationMode
    ''' <summary>
    ''' Used when pages are scanned head to head.
    ''' </summary>
    Book = 0
    ''' <summary>
    ''' Used when pages are scanned head to toe.
    ''' </summary>
    FanFold = 1
  End Enum
  ''' <summary>
	''' Defines values used to specify the source image format. 
  ''' </summary>
  Public Enum SourceImageFormat 
    ''' <summary> 
    ''' Specifies that source code is Tiff. 
    ''' </summary> 
    Tiff = 0
  End Enum

End Namespace
