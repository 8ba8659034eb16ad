' Stands in for Infragistics.Win.UltraWinToolbars (Infragistics NetAdvantage for WinForms): the tool-click
' event data that frmMain's toolbar handler takes.

Namespace Infragistics.Win.UltraWinToolbars

    Public Class ToolBase
        Public Sub New(key As String)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As String
        Public Property IsActiveTool As Boolean
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub

        Public ReadOnly Property Tool As ToolBase
    End Class

End Namespace
