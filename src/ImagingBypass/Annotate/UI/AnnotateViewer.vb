Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace BrateNo.ImagingBypass.Annotate.UI

	Public Class AnnotateViewer
		Inherits Imaging.WinControls.Viewport

		''' <summary>
		''' The hatch fills only the clip rectangle, so a partial repaint redraws just that area.
		''' The 40-pixel banner is painted over it, then the text goes last so it sits on top.
		''' </summary>
		Private Sub AnnotateViewer_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
			Dim r As New Rectangle(0, 0, Width, 40)
			Dim gbg As New HatchBrush(HatchStyle.BackwardDiagonal, Color.Silver, Color.Gray)
			Dim gbdlg As New LinearGradientBrush(r, Color.White, Color.SlateGray, LinearGradientMode.Vertical)

			e.Graphics.FillRectangle(gbg, e.ClipRectangle)
			e.Graphics.FillRectangle(gbdlg, r)

			' At 10,10 a 10-point line of text fits inside the 40-pixel banner.
			Dim f As New Font("Verdana", 10, FontStyle.Bold, GraphicsUnit.Point)
			e.Graphics.DrawString("ImagingBypass", f, Brushes.White, 10, 10)
			f.Dispose()
			gbdlg.Dispose()
			gbg.Dispose()
		End Sub

	End Class

End Namespace
