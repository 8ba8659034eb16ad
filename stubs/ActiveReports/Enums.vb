' Stand-in for the enumerations of the ActiveReports for .NET reporting library (DataDynamics.ActiveReports),
' with the values the program uses.

Namespace DataDynamics.ActiveReports

    Public Enum BorderLineStyle
        None = 0
        Solid = 1
        Dash = 2
        Dot = 3
    End Enum

    Public Enum TextAlignment
        Left = 0
        Center = 1
        Right = 2
        Justify = 3
    End Enum

    Public Enum VerticalTextAlignment
        Top = 0
        Middle = 1
        Bottom = 2
    End Enum

    Public Enum SummaryType
        None = 0
        GrandTotal = 1
        SubTotal = 2
        PageCount = 3
    End Enum

    Public Enum SummaryRunning
        None = 0
        Group = 1
        All = 2
    End Enum

    Public Enum SummaryFunc
        Sum = 0
        Count = 1
    End Enum

    Public Enum SizeModes
        Clip = 0
        Stretch = 1
        Zoom = 2
    End Enum

    Public Enum NewPage
        None = 0
        Before = 1
        After = 2
        BeforeAfter = 3
    End Enum

    Public Enum RepeatStyle
        None = 0
        OnPage = 1
    End Enum

    Public Enum SectionType
        ReportHeader = 0
        PageHeader = 1
        GroupHeader = 2
        Detail = 3
        GroupFooter = 4
        PageFooter = 5
        ReportFooter = 6
    End Enum

    Public Enum LineStyle
        Solid = 0
        Dash = 1
        Dot = 2
        Transparent = 3
    End Enum

End Namespace

Namespace DataDynamics.ActiveReports.Document

    Public Enum PageOrientation
        [Default] = 0
        Portrait = 1
        Landscape = 2
    End Enum

End Namespace

Namespace DataDynamics.ActiveReports.Toolbar

    Public Enum ColorTheme
        Professional = 0
        Custom = 1
    End Enum

    Public Enum ButtonStyle
        PushButton = 0
        TwoState = 1
    End Enum

End Namespace

Namespace DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal = 0
        Multipage = 1
    End Enum

End Namespace

Namespace DataDynamics.ActiveReports.Design

    Public Enum DesignerAction
        Undo = 0
        Redo = 1
        Cut = 2
        Copy = 3
        Paste = 4
        Delete = 5
    End Enum

    Public Enum DesignerToolStrips
        Menu = 0
        Undo = 1
        Edit = 2
        Zoom = 3
        Layout = 4
        Format = 5
        Report = 6
    End Enum

End Namespace

Namespace DataDynamics.ActiveReports.Export.Xls

    Public Enum FileFormat
        Xls97 = 0
    End Enum

End Namespace
