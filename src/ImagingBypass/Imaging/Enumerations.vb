Namespace BrateNo.ImagingBypass.Imaging
  ''' <summary> 
  ''' Defines some constants for specifying pixel formats.
  ''' </summary> 
  Public Enum PixelFormat
    ''' <summary> 
    ''' Specifies that the format is 1 bits per pixel and is indexed. 
    ''' </summary> 
    Pixel1bppIndexed = &H30101
    ''' <summary> 
    ''' Specifies that the format is 24 bits per pixel; 8 bits each are 
    ''' used for the red, green, and blue components. The order of the 
    ''' color components from the lowest memory address to the highest is 
    ''' blue, green, and then red. 
    ''' </summary> 
    Pixel24bppBgr = &H21808
  End Enum

  ''' <summary>
  ''' Specifies a resolution unit.
  ''' </summary>
  Public Enum ResolutionUnit
    ''' <summary>
    ''' Specifies an undefined resolution unit.
    ''' </summary>
    Undefined = 0
    ''' <summary>
    ''' Specifies the resolution unit in inches.
    ''' </summary>
    DotsPerInch = 1
    ''' <summary>
    ''' Specifies the resolution unit in centimeters.
    ''' </summary>
    DotsPerCentimeter = 2
  End Enum
End Namespace
