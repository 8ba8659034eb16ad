' Shows server and database details for the connection in conMain using SQL Server Management
' Objects, and lets the user take the database offline or online, refresh the details, or shrink
' it. A timer drives loading: the first tick switches to a one-second interval and loads the fixed
' details once, and every tick rereads the database status. The db field is set only by LoadInfo,
' so LoadStatus and the offline, online and shrink links depend on that first tick having run.
Imports Microsoft.SqlServer.Management.Smo

Namespace BrateNo
Public Class frmDatabaseInfo

    ''' <summary>
    ''' Built when the form is constructed, from conMain's DataSource; every server and database
    ''' call here goes through this one Server object.
    ''' </summary>
    Dim srv As Server = New Server(conMain.DataSource)
    Dim db As Database
    Dim bInfoLoaded As Boolean = False

    Private Sub frmDatabaseInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Debug.WriteLine(conMain.DataSource)
        ' A very short first interval makes the first load happen almost as soon as the form
        ' opens; the tick handler then slows the timer to one second.
        Me.tmrDBStatus.Interval = 100
        Me.tmrDBStatus.Enabled = True
    End Sub

    Sub LoadInfo()
        ' Looks the database up by conMain's Database name on each call and replaces db; Refresh
        ' then rereads its properties instead of using cached ones.
        db = srv.Databases(conMain.Database)
        db.Refresh()

        'Load server info
        lblServer.Text = srv.Name
        lblProduct.Text = srv.Information.Product & " - " & srv.Information.Edition
        lblMemory.Text = srv.Information.PhysicalMemory & " MB"
        lblPlatform.Text = srv.Information.Platform & " " & srv.Information.OSVersion
        lblVersion.Text = srv.Information.VersionString

        lblDatabase.Text = db.Name
        lblLastBackup.Text = Format(db.LastBackupDate, "Medium Date")
        lblSize.Text = Format(db.Size, "0.00") & " MB"
        ' SpaceAvailable is treated as kilobytes and divided by 1024 to match Size in MB; for
        ' example, 20480 shows as 20.00 MB.
        lblAvailable.Text = Format(db.SpaceAvailable / 1024, "0.00") & " MB"

    End Sub

    Sub LoadProcesses()
        Dim dt As DataTable
        Dim dv As DataView
        dv = New DataView
        'Load active processes
        srv.Refresh()
        dt = srv.EnumProcesses()
        dt.TableName = "Processes"
        dv.Table = dt
        dv.RowFilter = "IsSystem=False"
        srv.EnumPerformanceCounters()
        dgProcesses.DataSource = dv

        dgProcesses.Columns("Urn").Visible = False
        dgProcesses.Columns("Name").Visible = False
        dgProcesses.Columns("Spid").Visible = False
        dgProcesses.Columns("Cpu").Visible = False
        dgProcesses.Columns("MemUsage").Visible = False
        dgProcesses.Columns("BlockingSpid").Visible = False
        dgProcesses.Columns("IsSystem").Visible = False
        dgProcesses.Columns("ExecutionContextID").Visible = False
    End Sub

    Sub LoadStatus()
        db.Refresh()
        lblStatus.Text = db.Status.ToString
    End Sub

    Private Sub tmrDBStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDBStatus.Tick
        ' The flag makes LoadInfo run only on the first tick; later ticks just poll the status.
        If Not bInfoLoaded Then
            tmrDBStatus.Interval = 1000
            LoadInfo()
            bInfoLoaded = True
        End If
        LoadStatus()
    End Sub

    Private Sub linkSetOffline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSetOffline.LinkClicked
        db.SetOffline()
    End Sub

    Private Sub linkSetOnline_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSetOnline.LinkClicked
        db.SetOnline()
    End Sub

    Private Sub linkRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkRefresh.LinkClicked
        ' Refreshing the server first makes LoadInfo show current server values rather than cached
        ' ones.
        srv.Refresh()
        LoadInfo()
    End Sub

    Private Sub linkShrink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkShrink.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' This call blocks the UI thread, so the wait cursor stays up until the shrink returns.
        db.Shrink(5, ShrinkMethod.Default)
        Me.Cursor = Cursors.Default
    End Sub

    Sub DoBackup()

    End Sub

    Private Sub linkBackup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkBackup.LinkClicked

    End Sub
End Class
End Namespace
