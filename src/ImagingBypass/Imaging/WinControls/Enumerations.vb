Namespace BrateNo.ImagingBypass.Imaging.WinControls
  ''' <summary>
  ''' Defines values for specifying the display mode 
  ''' of an <see cref="ImageX"/> component.
  ''' </summary>
  Public Enum AntialiasDisplayMode
    ''' <summary>
    ''' Values are implicit, 0 to 3 in declaration order. Inserting or reordering members changes
    ''' the numbers of the ones after it.
    ''' </summary>
    None
    'This option scales down faster than Full, but 
    'smooths only images that are greater than 
    '24 bits per pixel or images which are using 
    'a palette with colors.
    ScaleToGray
    'This option scales down at the fastest rate 
    'but it can be used only with images that have 
    'a bit depth of either 1 or 4 bits per pixel.
    ReductionOnly
    'This option scales down at a slower rate but 
    'gives you the highest quality anti-aliasing.
    Full
  End Enum
  ''' <summary>
  ''' Defines values for specifying which auto-zoom mode is used.
  ''' </summary>
  Public Enum AutoZoomMode
    ''' <summary>
    ''' No auto-zoom mode, you determine the zoom factor.
    ''' </summary>
    None

    ''' <summary>
    ''' The image is scaled to fit within the client rectangle.
    ''' If the image is smaller than the client rectangle, it is
    ''' scaled up so the entire image is displayed and completely
    ''' enlarges.
    ''' </summary>
    BestFit

    ''' <summary>
    ''' The image is scaled to fit within the client rectangle.
    ''' If the image is smaller than the client rectangle, it is
    ''' not scaled up, and retains its original size.
    ''' </summary>
    BestFitShrinkOnly

    ''' <summary>
    ''' The image is zoomed so that the widths match.
    ''' </summary>
    FitToWidth

    ''' <summary>
    ''' The image is zoomed so that the heights match.
    ''' </summary>
    FitToHeight
  End Enum
  ''' <summary>
  ''' Defines values for specifying the print scale mode.
  ''' </summary>
  Public Enum PrintScaleMode
    ''' <summary>
    ''' No scaling. If the page is smaller than the 
    ''' printable area, the image is printed actual size. 
    ''' If the image is larger than the printable 
    ''' area, the viewer prints it at the appropriate zoom 
    ''' factor by setting its value to the value of the 
    ''' calculated zoom factor.
    ''' </summary>
    None

    ''' <summary>
    ''' The area inside the margins is the printable area.
    ''' </summary>
    FitToMargins

    ''' <summary>
    ''' The area is considered to fill the entire page.
    ''' </summary>
    FitToEdges
  End Enum
  ''' <summary>
  ''' Sets thumbnail view attributes ThumbnailLabels property.
  ''' </summary>
  Public Enum ThumbViewAttribute
    ''' <summary>Display the file name and the index in the multi-page document for this file.  Does not display path.</summary>
    DisplayName = 4
  End Enum
  ''' <summary>
  ''' Sets thumbnail view behavior for loading images.  
  ''' </summary>
  Public Enum ThumbLoadMethod
    ''' <summary>Loads entire folder as soon as it is passed to the thumbnail view</summary>
    EntireFolder = 0
    ''' <summary>Loads images as they are needed.  They are loaded first in the viewable area, and then sequentially, etc.</summary>
    WhenVisible = 1
  End Enum
  ''' <summary>
  ''' Used to specify mouse tool for ImageX control.
  ''' </summary>
  Public Enum MouseToolType
    ''' <summary>
    ''' Values are implicit, 0 to 7 in declaration order, so an unset tool is None. Reordering
    ''' shifts every later value.
    ''' </summary>
    None
    Selection
    Pan
    Magnifier
    Zoom
    ZoomIn
    ZoomOut
    ZoomArea
  End Enum

End Namespace
