' Lists the report kinds, numbered from one.
Option Infer On

Namespace BrateNo.ReportDesigner
	Public Enum ReportTypeEnum
		Receipt = 1
		''' <summary>
		''' Implicitly 2, one more than Receipt.
		''' </summary>
		Torrens
	End Enum
End Namespace
