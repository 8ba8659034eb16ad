Imports System.Runtime.Serialization
Imports System.Xml

Namespace BrateNo.ImagingBypass.Annotate.Formatters

	''' <summary>
	''' Accepts every IFormatter call but keeps and writes nothing.
	''' </summary>
	Public Class XmpFormatter
		Implements IFormatter

		''' <summary>
		''' All four arguments are discarded.
		''' </summary>
		Public Sub New(formatting As Formatting, indentation As Integer, packet As Boolean, skipUnknownObjects As Boolean)

		End Sub

		''' <summary>
		''' Reads give Nothing, and writes are discarded.
		''' </summary>
		Public Property Binder As System.Runtime.Serialization.SerializationBinder Implements System.Runtime.Serialization.IFormatter.Binder
			Get
			End Get
			Set(value As System.Runtime.Serialization.SerializationBinder)
			End Set
		End Property

		''' <summary>
		''' Reads give a default StreamingContext, whatever was set.
		''' </summary>
		Public Property Context As System.Runtime.Serialization.StreamingContext Implements System.Runtime.Serialization.IFormatter.Context
			Get
			End Get
			Set(value As System.Runtime.Serialization.StreamingContext)
			End Set
		End Property

		''' <summary>
		''' Returns Nothing, and the stream is not read.
		''' </summary>
		Public Function Deserialize(serializationStream As System.IO.Stream) As Object Implements System.Runtime.Serialization.IFormatter.Deserialize
		End Function

		''' <summary>
		''' Writes no bytes, so the stream stays as it was.
		''' </summary>
		Public Sub Serialize(serializationStream As System.IO.Stream, graph As Object) Implements System.Runtime.Serialization.IFormatter.Serialize
		End Sub

		Public Property SurrogateSelector As System.Runtime.Serialization.ISurrogateSelector Implements System.Runtime.Serialization.IFormatter.SurrogateSelector
			Get
			End Get
			Set(value As System.Runtime.Serialization.ISurrogateSelector)
			End Set
		End Property
	End Class

End Namespace
