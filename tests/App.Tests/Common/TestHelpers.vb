Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BrateNo

''' <summary>
''' What the tests share: the main window as the program opens it after login, the rows the tests set up as the
''' program's forms write them, the text of a report preview, and small look-ups on forms.
''' </summary>
Friend Module TestHelpers

#Region " The main window and the modules' sign-in "

    ''' <summary>As Sub Main opens the main window once its login screen has returned OK (the login screen
    ''' counts as passed). titleBeforeLogin gives the title the window carries before login.</summary>
    Function OpenMainWindow(Optional ByRef titleBeforeLogin As String = Nothing) As frmMain
        Dim f As New frmMain
        titleBeforeLogin = f.Text
        f.fSplash = New frmSplash
        GetType(frmMain).GetField("bLoggedIn", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, True)
        modMain.MainForm = f
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Sub CloseMainWindow(f As frmMain)
        For Each child In f.MdiChildren
            child.Dispose()
        Next
        f.Dispose()
        modMain.MainForm = Nothing
    End Sub

    ''' <summary>Logs the user in and hands the user to the marriage licence module, as the start page does.</summary>
    Sub SignInMarriage(db As TestDatabase, Optional user As String = "admin")
        Assert.True(db.LogIn(user))
        Dim current As cUser = modMain.CurrentUser
        MarriageLicenseModule.Domain.EventManager.CurrentUser = New MarriageLicenseModule.BrateNoUser(current.UserName, current.UserID, current.FullName, current.CurrentDept, current.CurrentDeptID, current.CashDrawerID)
    End Sub

    ''' <summary>Logs the user in and hands the user to the Torrens module, as the start page does.</summary>
    Sub SignInTorrens(db As TestDatabase, Optional user As String = "admin")
        Assert.True(db.LogIn(user))
        Dim current As cUser = modMain.CurrentUser
        AutoTorrensModule.Domain.EventManager.CurrentUser = New AutoTorrensModule.Domain.BrateNoUser(current.UserName, current.UserID, current.FullName, current.CurrentDept, current.CurrentDeptID, current.CashDrawerID)
    End Sub

#End Region

#Region " Rows "

    Function NewID(db As TestDatabase, table As String, key As String) As Integer
        Return CInt(db.Scalar("SELECT MAX(" & key & ") FROM " & table))
    End Function

    ''' <summary>An instrument of department 1 (grantor / grantee) as the instrument manager stores one; with a
    ''' formula, its one fee "Recording" on an account of its own.</summary>
    Function AddInstrument(db As TestDatabase, code As String, name As String, Optional active As Boolean = True, Optional formula As String = Nothing) As Integer
        Dim fees As Object = DBNull.Value
        If formula IsNot Nothing Then
            db.Execute("INSERT INTO Accounts (AccountNumber, Name, Active) VALUES (?, ?, ?)", "4100", "Recording fees", True)
            db.Execute("INSERT INTO FeeStructures (Name, Active) VALUES (?, ?)", "Deed fees", True)
            fees = NewID(db, "FeeStructures", "FeeStructureID")
            db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)", fees, NewID(db, "Accounts", "AccountID"), "Recording", formula, True)
        End If
        db.Execute("INSERT INTO Instruments ([Code], [Name], [IsDocumentType], [Active], [Party1], [Party2], [CanRelease], [Restricted], [FeeStructureID]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                   code, name, True, active, "Grantor", "Grantee", False, False, fees)
        Dim id = NewID(db, "Instruments", "InstrumentID")
        db.Execute("INSERT INTO DeptInstruments (DeptID, InstrumentID) VALUES (?, ?)", 1, id)
        Return id
    End Function

    ''' <summary>A recorded document of department 1 with its primary instrument and a grantor (validated when
    ''' recorded, if told).</summary>
    Function AddDocument(db As TestDatabase, number As String, recorded As Date, instrumentID As Integer, grantor As String, Optional validated As Boolean = False) As Integer
        db.Execute("INSERT INTO Documents (DocNumber, DepartmentID, RecordDateTime, DocumentDate, ValidatedDate, Pages, ReceiptID, CreatorID) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                   number, 1, recorded, recorded.Date, If(validated, CObj(recorded), DBNull.Value), 2, 0, modMain.CurrentUser.UserID)
        Dim docID = NewID(db, "Documents", "DocID")
        db.Execute("INSERT INTO DocInstruments (DocID, InstrumentID, Book, Page, IsPrimary) VALUES (?, ?, ?, ?, ?)", docID, instrumentID, "7", "21", True)
        db.Execute("INSERT INTO Parties (DocID, PartyName, PartyType, SortOrder) VALUES (?, ?, ?, ?)", docID, grantor, 1, 1)
        Return docID
    End Function

    Function AddReceipt(db As TestDatabase, number As String, type As String, dated As Date, customerID As Integer, drawerID As Integer,
                        Optional customerName As String = "Acme Title", Optional voided As Boolean = False) As Integer
        db.Execute("INSERT INTO Receipts (CashDrawerID, UserID, ReceiptNumber, Type, ReceiptDateTime, CustomerID, CustomerName, Void, Memo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                   drawerID, modMain.CurrentUser.UserID, number, type, dated, customerID, customerName, voided, "")
        Return NewID(db, "Receipts", "ReceiptID")
    End Function

    Function AddItem(db As TestDatabase, receiptID As Integer, docID As Object, description As String, fee As Decimal) As Integer
        db.Execute("INSERT INTO ReceiptItems (ReceiptID, DocID, Description, ChargeTotal, DepartmentID) VALUES (?, ?, ?, ?, ?)", receiptID, docID, description, fee, 1)
        Return NewID(db, "ReceiptItems", "ReceiptItemID")
    End Function

    ''' <summary>A transaction as the receipt form writes it: charges negative, payments positive.</summary>
    Sub AddTransaction(db As TestDatabase, receiptID As Integer, itemID As Object, docID As Object, accountID As Object, amount As Decimal,
                       paymentType As String, transactionType As String, Optional reference As String = "", Optional poaReceiptID As Integer = 0)
        db.Execute("INSERT INTO Transactions (ReceiptID, ReceiptItemID, DocumentID, AccountID, Amount, PaymentType, TransactionType, PaymentReference, POAReceiptID, Void) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                   receiptID, itemID, docID, accountID, amount, paymentType, transactionType, reference, poaReceiptID, False)
    End Sub

#End Region

#Region " Reports and forms "

    ''' <summary>
    ''' The text on the pages of the preview window that a criteria form opened (the report's Document as
    ''' exported), after which the window is closed.
    ''' </summary>
    Function PreviewText(title As String) As String
        Dim preview = Application.OpenForms.OfType(Of frmPreview)().LastOrDefault(Function(f) f.Text = title)
        Assert.True(preview IsNot Nothing, "No preview window """ & title & """ was opened.")
        Dim text = PageText(preview.arView.Document)
        preview.Close()
        Return text
    End Function

    Function PageText(document As DataDynamics.ActiveReports.Document.Document) As String
        Assert.True(document.Pages.Count > 0, "The report has no pages.")
        Dim file = Path.GetTempFileName()
        Try
            Dim export As New DataDynamics.ActiveReports.Export.Rtf.RtfExport
            export.Export(document, file)
            Return IO.File.ReadAllText(file)
        Finally
            IO.File.Delete(file)
        End Try
    End Function

    ''' <summary>Runs action while a timer of the test's thread calls tick: the timer ticks inside the loop of each
    ''' dialog the action opens, so tick can answer it.</summary>
    Sub WhileTicking(action As Action, tick As Action, Optional interval As Integer = 100)
        Dim timer As New Timer With {.Interval = interval}
        AddHandler timer.Tick, Sub() tick()
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>Waits until the condition holds, for ten seconds (or the seconds given) at most, the test
    ''' thread's messages handled meanwhile.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            If condition() Then Return True
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop While Now < deadline
        Return False
    End Function

    Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).First, T)
    End Function

    Function AllControls(parent As Control) As List(Of Control)
        Dim list As New List(Of Control)
        For Each c As Control In parent.Controls
            list.Add(c)
            list.AddRange(AllControls(c))
        Next
        Return list
    End Function

    ''' <summary>The cells of one column of a grid view (of a module's list: its grid "gridMain").</summary>
    Function GridColumn(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String) As String()
        Return Enumerable.Range(0, view.RowCount).Select(Function(r) view.GetRowCellDisplayText(r, column)).ToArray
    End Function

    Function GridColumn(list As Control, column As String) As String()
        Return GridColumn(CType(Find(Of DevExpress.XtraGrid.GridControl)(list, "gridMain").MainView, DevExpress.XtraGrid.Views.Grid.GridView), column)
    End Function

    Function FreePort() As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

#End Region

End Module
