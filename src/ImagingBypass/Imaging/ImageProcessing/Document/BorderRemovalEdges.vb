Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Document
	''' <summary>
	''' Defines values for specifying 
	''' which edges the command will 
	''' remove the border from.
	''' </summary>
	Public Enum BorderRemovalEdges
		''' <summary>
		''' AllSides 15 = Left 1 + Right 2 + Top 4 + Bottom 8. Horizontal 3 is Left plus Right, and
		''' Vertical 12 is Top plus Bottom.
		''' </summary>
		AllSides = 15
		Bottom = 8
		Horizontal = 3
		Left = 1
		Right = 2
		Top = 4
		Vertical = 12
	End Enum
End Namespace
