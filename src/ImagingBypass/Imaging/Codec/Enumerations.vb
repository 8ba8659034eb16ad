Namespace BrateNo.ImagingBypass.Imaging.Codec
  ''' <summary>
  ''' Defines some constants for specifying compression on supported codecs. 
  ''' </summary>
  Public Enum TiffCompression
    ''' <summary>
    ''' The only member is 2, so a default value of 0 matches no member.
    ''' </summary>
    Group4FaxEncoding = 2
  End Enum

  ''' <summary>
  ''' Defined values for accessing the common Image Types. 
  ''' </summary>
  Public Enum ImageType
    Tiff = 3
  End Enum


End Namespace
