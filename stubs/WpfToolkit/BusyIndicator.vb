' Stands in for the WPF Toolkit's BusyIndicator (xmlns .../xaml/presentation/toolkit), which
' ERecordingQueueView.xaml wraps round its list. WPF does not run under Mono, so it only compiles.

<Assembly: System.Windows.Markup.XmlnsDefinition("http://schemas.microsoft.com/winfx/2006/xaml/presentation/toolkit", "Microsoft.Windows.Controls")>

Namespace Microsoft.Windows.Controls

    Public Class BusyIndicator
        Inherits System.Windows.Controls.ContentControl
    End Class

End Namespace
