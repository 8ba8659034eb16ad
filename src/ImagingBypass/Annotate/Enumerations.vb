Namespace BrateNo.ImagingBypass.Annotate
	''' <summary>
	''' Defines values for specifying how annotations can be interacted with.
	''' </summary>
	Public Enum AnnotateInteractMode
		None = 0
		View = 1
		''' <summary>
		''' Author is 3, not 2, so it includes the View bit (1).
		''' </summary>
		Author = 3
	End Enum

	''' <summary>
	''' Defines values for specifying the annotation data format.
	''' </summary>
	Public Enum AnnotationDataFormat
		Xmp = 0
		Wang = 1
	End Enum

	''' <summary>
	''' Defines values for specifying how annotations are created with the mouse.
	''' </summary>
	Public Enum CreateAnnotationMode
		[Default] = 0
		SingleClickLocation = 1
		DoubleClickLocation = 2
		SingleClickCenter = 3
		DoubleClickCenter = 4
	End Enum

	''' <summary>
	''' Defines values for specifying the document display rotation. 
	''' </summary>
	Public Enum DocumentRotation
		''' <summary>
		''' There is no member for no rotation. Rotate90 takes the implicit value 0, so an unset
		''' field reads as Rotate90.
		''' </summary>
		Rotate90
		Rotate180
		Rotate270
	End Enum

End Namespace
