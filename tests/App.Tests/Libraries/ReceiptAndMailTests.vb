Imports System.Windows.Forms
Imports BrateNo

Namespace Libraries
    ''' <summary>
    ''' The fee formulas of a receipt, evaluated by ExpEval.mcCalc, and the mail settings' password,
    ''' kept encrypted by BrateNoSecUtil.Security.
    ''' </summary>
    <Collection("Database")>
    Public Class ReceiptAndMailTests

        <Fact>
        Public Sub ReceiptChargeIsTheSumOfItsFeeFormulas()
            Using db = TestDatabase.Create("Libraries_fee_formula")
                db.LogIn()
                db.Execute("INSERT INTO FeeStructures (Name, Active) VALUES (?, ?)", "Deed fees", True)
                Dim structureID = CInt(db.Scalar("SELECT FeeStructureID FROM FeeStructures WHERE Name = ?", "Deed fees"))
                ' 10 a page for the first five pages, 6 for each page after; 15 more above 1000 consideration.
                db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)",
                           structureID, 0, "Recording", "(min(5,[pages])*10)+(max([pages]-5,0)*6)", True)
                db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)",
                           structureID, 0, "Transfer", "Iif([consideration] > 1000, 15, 0)", True)
                db.Execute("INSERT INTO Instruments (Name, Code, Active, IsDocumentType, FeeStructureID) VALUES (?, ?, ?, ?, ?)", "Deed", "D", True, False, structureID)
                Dim instrumentID = CInt(db.Scalar("SELECT InstrumentID FROM Instruments WHERE Name = ?", "Deed"))

                Dim receipt As New Automation.Receipts.Receipt(1, 0)
                Dim item = receipt.NewItem(instrumentID, 7)
                Assert.Equal(62D, item.Amount)

                item.SetInput("[consideration]", 2500)
                Assert.Equal(77D, item.Amount)

                ' An inactive fee is not charged, and a consideration just over 1000 is not rounded to 1000.
                db.Execute("INSERT INTO FeeItems (FeeStructureID, AccountID, Name, Formula, Active) VALUES (?, ?, ?, ?, ?)",
                           structureID, 0, "Old surcharge", "5", False)
                item = receipt.NewItem(instrumentID, 7)
                item.SetInput("[consideration]", 1000.5)
                Assert.Equal(77D, item.Amount)
            End Using
        End Sub

        <Fact>
        Public Sub MailPasswordIsStoredEncryptedAndReadBack()
            Using db = TestDatabase.Create("Libraries_mail_password")
                db.LogIn()
                Using settings As New frmMailSettings
                    settings.Show()
                    Find(Of CheckBox)(settings, "chkAuth").Checked = True
                    Find(Of TextBox)(settings, "txtUser").Text = "clerk"
                    Find(Of TextBox)(settings, "txtPassword").Text = "s3cret pass"
                    Find(Of Button)(settings, "btnOK").PerformClick()
                End Using

                Dim stored = CStr(db.Scalar("SELECT OptionValue FROM Options WHERE OptionKey = ? AND UserID = ?", "email_pass", modMain.CurrentUser.UserID))
                Assert.False(String.IsNullOrEmpty(stored))
                Assert.DoesNotContain("s3cret", stored)

                Using settings As New frmMailSettings
                    settings.Show()
                    Assert.Equal("s3cret pass", Find(Of TextBox)(settings, "txtPassword").Text)
                    Assert.Equal("clerk", Find(Of TextBox)(settings, "txtUser").Text)
                    settings.Close()
                End Using
            End Using
        End Sub

    End Class
End Namespace
