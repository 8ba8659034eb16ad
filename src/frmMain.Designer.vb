Namespace BrateNo
Partial Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Variables"
    Friend WithEvents mnuReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbbReportInstrumentList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbReportCitySubList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbReportCustomerList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbReportFeeAndReception As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbInsertBefore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmDepts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tbbReportCustomer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbNDRINExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbManageFieldSets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents siNDRIN As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tbbSetDefaultZoom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbManageBookTypes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbImportTRS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbIndexReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents siDrawer As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents cmCashDrawers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tbbReceiptDesigner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbBatchScan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbNewPOA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbNewROA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbManageCashDrawers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbCustomerBalances As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbLienSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbPrintDocLabels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbBackIndex As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbManageWorkflow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbWorkstationOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbChangePassword As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbPT55 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuCustomerReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents tbbImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbWorkflow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbPartyLookup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbbScheduleBx As DevExpress.XtraBars.BarButtonItem
#End Region

End Class
End Namespace
