Namespace BrateNo.ImagingBypass.Barcoding
	''SmartAdmin Scan Station supports reading multiple pieces of paper per scan.  To reduce false positives 
	''the reader needs to be told what direction and what kind of barcode to read.  The following enumerations
	'' provide settings for these options.  
	Public Enum Directions
		None = 0
		''' <summary>
		''' Each direction has its own bit (East 1, South 2, West 4, North 8), so None (0) never
		''' overlaps a direction.
		''' </summary>
		North = 8
		East = 1
		South = 2
		West = 4
	End Enum
	Public Enum Symbologies
		Code39 = 32
	End Enum
End Namespace
