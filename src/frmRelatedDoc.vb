' A dialog that picks a related document either by document number or by book and page, and fills
' in the other side by lookup. Leaving the number box looks up book and page and locks them. OK
' and Save-and-Add first look up the number when only book and page are given, then validate.
' Callers set the Document* properties and the sRelated* fields before showing the form, and read
' them back after it returns OK (done) or Retry (save and enter another).
Namespace BrateNo
Public Class frmRelatedDoc
    Private sDocNumber As String
    Private sBook As String
    Private sPage As String
    Private diInfo As DocInfo
    Public iSort As Integer = 1
    ''' <summary>
    ''' sRelatedDoc, sRelatedBook and sRelatedPage identify the document being related to; they
    ''' drive the self-relation checks and are passed to the book/page lookup.
    ''' </summary>
    Public sRelatedDoc As String
    Public sRelatedBook As String
    Public sRelatedPage As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the values set through the Document* properties into the boxes, so those properties
    ''' must be set before the form is shown.
    ''' </summary>
    Private Sub frmRelatedDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowSaver.Attach(Me)
        Me.txtDocNumber.Text = sDocNumber
        Me.txtBook.Text = sBook
        Me.txtPage.Text = sPage
        ' Replaces any DocInfo set before Load, so DocID or InstrumentName values assigned earlier
        ' are discarded.
        diInfo = New DocInfo
    End Sub
    Public Property DocumentNumber() As String
        Get
            Return sDocNumber
        End Get
        Set(ByVal Value As String)
            sDocNumber = Value
        End Set
    End Property
    Public Property DocumentBook() As String
        Get
            Return sBook
        End Get
        Set(ByVal Value As String)
            sBook = Value
        End Set
    End Property
    Public Property DocumentPage() As String
        Get
            Return sPage
        End Get
        Set(ByVal Value As String)
            sPage = Value
        End Set
    End Property
    Public Property DocID() As Long
        Get
            Return diInfo.DocID
        End Get
        Set(ByVal Value As Long)
            diInfo.DocID = Value
        End Set
    End Property
    Public Property InstrumentName() As String
        Get
            Return diInfo.InstrumentName
        End Get
        Set(ByVal Value As String)
            diInfo.InstrumentName = Value
        End Set
    End Property
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Moving focus to the button fires Leave on the number box, so AutoFillBookPage runs
        ' before the fields are checked below.
        Me.btnOK.Focus()
        ' With no number but both book and page filled in, the number is looked up first and
        ' validation runs only if the lookup finds a document.
        If Me.txtDocNumber.Text = "" And Me.txtBook.Text <> "" And Me.txtPage.Text <> "" Then
            If AutoFillDocNumber() Then
                If IsValid() Then
                    sDocNumber = Me.txtDocNumber.Text
                    sBook = Me.txtBook.Text
                    sPage = Me.txtPage.Text
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            Else
                ' If the lookup fails, nothing is saved and the dialog stays open; a message is
                ' shown only when book and page match the current document.
                If Me.txtPage.Text = sRelatedPage And Me.txtBook.Text = sRelatedBook Then
                    MessageBox.Show("You cannot relate a document to itself.")
                    Exit Sub
                End If
            End If
        Else
            If IsValid() Then
                sDocNumber = Me.txtDocNumber.Text
                sBook = Me.txtBook.Text
                sPage = Me.txtPage.Text
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow as OK, but it returns Retry so the caller can save and reopen for another entry.
    ''' </summary>
    Private Sub btnSaveAndAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndAdd.Click
        Me.btnSaveAndAdd.Focus()
        If Me.txtDocNumber.Text = "" And Me.txtBook.Text <> "" And Me.txtPage.Text <> "" Then
            If AutoFillDocNumber() Then
                If IsValid() Then
                    sDocNumber = Me.txtDocNumber.Text
                    sBook = Me.txtBook.Text
                    sPage = Me.txtPage.Text
                    Me.DialogResult = System.Windows.Forms.DialogResult.Retry
                End If
            Else
                If Me.txtPage.Text = sRelatedPage And Me.txtBook.Text = sRelatedBook Then
                    MessageBox.Show("You cannot relate a document to itself.")
                    Exit Sub
                End If
            End If
        Else
            If IsValid() Then
                sDocNumber = Me.txtDocNumber.Text
                sBook = Me.txtBook.Text
                sPage = Me.txtPage.Text
                Me.DialogResult = System.Windows.Forms.DialogResult.Retry
            End If
        End If
        ' Puts the cursor back in the number box, ready for the next entry.
        Me.txtDocNumber.Focus()
    End Sub

    Private Sub txtDocNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocNumber.Leave
        AutoFillBookPage()
    End Sub
    Public Sub AutoFillBookPage()
        Dim diInfo As DocInfo
        Dim piInfo As InstrumentInfo
        ' Runs only when a number is typed and both book and page are empty, so it never
        ' overwrites values the user entered.
        If Me.txtDocNumber.Text <> "" And Me.txtBook.Text = "" And Me.txtPage.Text = "" Then
            diInfo = GetBookPageFromDocNumber(Me.txtDocNumber.Text)
            If diInfo.DocID > 0 Then
                Me.txtBook.Text = diInfo.Book
                ' A stored page of "0" is shown as an empty box.
                Me.txtPage.Text = IIf(diInfo.Page = "0", "", diInfo.Page)
                piInfo = GetPrimaryInstrument(diInfo.DocID)
                diInfo.InstrumentID = piInfo.InstrumentID
                diInfo.InstrumentName = piInfo.Instrument
                Me.diInfo = diInfo

                ' Book and page stay locked while they come from the document number.
                ' UnlockBookPage clears and re-enables them once the number is changed.
                Me.txtBook.Enabled = False
                Me.txtPage.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False when nothing is found, when the lookup throws, or when its precondition fails,
    ''' which reaches End Function with the default False.
    ''' </summary>
    Public Function AutoFillDocNumber() As Boolean
        If Me.txtDocNumber.Text = "" And Me.txtBook.Text <> "" And Me.txtPage.Text <> "" Then
            Dim diInfo As DocInfo
            Dim piInfo As InstrumentInfo
            Dim e As Exception
            Try
                diInfo = GetDocNumberFromBookPage(Me.txtBook.Text, Me.txtPage.Text, Me.sRelatedDoc)
                If diInfo.DocID > 0 Then
                    ' This assignment fires TextChanged and UnlockBookPage, which has no effect
                    ' here because book and page are still enabled.
                    Me.txtDocNumber.Text = diInfo.DocNumber
                    piInfo = GetPrimaryInstrument(diInfo.DocID)
                    diInfo.InstrumentID = piInfo.InstrumentID
                    diInfo.InstrumentName = piInfo.Instrument
                    Me.diInfo = diInfo
                    Return True
                Else
                    Return False
                End If
            Catch e
                Return False
            End Try
        Else
        End If
    End Function
    Private Sub txtBook_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBook.Leave
    End Sub

    Private Sub txtPage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPage.Leave
    End Sub

    Private Sub txtDocNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDocNumber.TextChanged
        ' Any edit to the number discards book and page that were filled from the previous number.
        UnlockBookPage()
    End Sub
    Public Sub UnlockBookPage()
        ' Clearing the boxes here also fires their TextChanged handlers, which call
        ' UnlockDocNumber.
        If Me.txtBook.Enabled = False Then
            Me.txtBook.Text = ""
            Me.txtPage.Text = ""
            Me.txtBook.Enabled = True
            Me.txtPage.Enabled = True
            Me.diInfo = New DocInfo
        End If
    End Sub
    Public Sub UnlockDocNumber()
        ' The number is re-enabled only once both book and page are empty.
        If Me.txtBook.Text = "" And Me.txtPage.Text = "" Then
            If Me.txtDocNumber.Enabled = False Then
                Me.txtDocNumber.Enabled = True
                Me.txtDocNumber.Text = ""
            End If
        End If
    End Sub
    Private Sub txtBook_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBook.TextChanged
        UnlockDocNumber()
    End Sub

    Private Sub txtPage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPage.TextChanged
        UnlockDocNumber()
    End Sub

    ''' <summary>
    ''' Gathers every failed check into one warning list, so the user sees all problems at once.
    ''' </summary>
    Public Function IsValid() As Boolean
        Dim frmW As New frmWarnList
        IsValid = True
        If Me.txtDocNumber.Text = "" And (Me.txtBook.Text = "" Or Me.txtPage.Text = "") Then
            frmW.AddWarning("Please enter a document number, or a book and page.", True)
            IsValid = False
        End If
        If Me.txtDocNumber.Text = sRelatedDoc Then
            frmW.AddWarning("A document cannot be related to itself.", True)
            ' Resets all three boxes; UnlockBookPage then re-enables book and page and clears the
            ' looked-up DocInfo.
            Me.txtDocNumber.Text = ""
            Me.txtDocNumber.Enabled = True
            Me.txtBook.Text = ""
            Me.txtPage.Text = ""
            UnlockBookPage()
            IsValid = False
        End If
        If Not IsValid Then
            ' Choosing OK in the warning list accepts the entry despite the warnings.
            If frmW.ShowDialog() = Windows.Forms.DialogResult.OK Then
                IsValid = True
            End If
        End If
        frmW.Dispose()
    End Function
End Class
End Namespace
