Imports DataDynamics.ActiveReports
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.ImageProcessing.Transforms
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging.WinControls
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports Atalasoft.Annotate
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports Atalasoft.Ocr

Namespace BrateNo
Partial Public Class frmDocument
    Inherits System.Windows.Forms.Form

    Public Function SaveDoc() As Boolean
        Dim conDocs As New OleDb.OleDbConnection
        Dim selectCommand As New OleDb.OleDbCommand
        Dim j As Integer
        Dim DeptID As Long = 0

        Dim bTransError As Boolean = False
        Dim bDocumentEventOK As Boolean = False
        Dim bDocModified As Boolean = False
        Dim bDontChangeWorkflow As Boolean = False
        Dim bDefaultRecordTime As Boolean = False

        Dim sDocNumber, sCon, sRB, sRT, sDD, sFN, sDR, sRF, sRD, sNotes, sPgs As String
        Dim sRecordTime As String
        Dim sCMD As String

        Dim tTrans As OleDb.OleDbTransaction

        Dim sNewDate As String

        Dim mValidationInfo As DocValidator.ValidationInfo


        If ValidateDoc() Then
            CacheCurrentAnnotations(iCurrentImage)
            tvThumbs.LoadMethod = ThumbLoadMethod.Synchronous
            tvThumbs.Asynchronous = False
            Application.DoEvents()

            conDocs.ConnectionString = DBConStr
            conDocs.Open()
            tTrans = conDocs.BeginTransaction
            Try

            If bIsNewDoc Then
                DeptID = CurrentUser.CurrentDeptID
            Else
                DeptID = iDeptID
            End If

            If bIsNewDoc And UseAutoDocNumber() Then
                sDocNumber = SQLSafe(GetNextDocNumber(conDocs, tTrans, DeptID, Val(iiPrimary.InstrumentID & ""), Val(sPgs & ""), Nothing, True, 0), False)
            Else
                sDocNumber = SQLSafe(txtDocID.Text, False)
            End If

            'Set the bypass workflow value if needed
            If BackIndexMode Then
                If GetOption("di_bypass_workflow") = "yes" Then
                    bDontChangeWorkflow = True
                End If

                If GetOption("di_default_record_time") = "yes" Then
                    bDefaultRecordTime = True
                End If
            End If

            sRecordTime = txtRecordTime.Text
            If Not IsDate("1/1/04 " & sRecordTime) Then
                sRecordTime = ""
            End If


            If dtDocDate.DateTime = Nothing Then
                sDD = ""
            Else
                sDD = dtDocDate.DateTime
            End If

            sDR = dtRecordDate.DateTime

            sFN = txtFileNumber.Text
            If txtConsideration.Text <> "" Then
                sCon = CDbl(txtConsideration.Text)
            Else
                sCon = "Null"
            End If
            sRD = txtDescription.Text
            sPgs = IIf(txtPages.Text = "", "Null", Val(txtPages.Text))
            sNotes = txtNotes.Text
            sRF = txtReceivedFrom.Text

            If IsDate(txtDateReturned.Text) Then
                sRT = "<DT>" & txtDateReturned.Text & "</DT>"
            Else
                sRT = "Null"
            End If

            If IsDate(txtDateValidated.Text) Then
                sRB = "<DT>" & txtDateValidated.Text & "</DT>"
            Else
                sRB = "Null"
            End If

            If IsDate(sDD) Then
                sDD = "<DT>" & sDD & "</DT>"
            Else
                sDD = "Null"
            End If


            If bIsNewDoc Then
                sCMD = "INSERT INTO Documents (DocNumber, DepartmentID, DocumentDate, RecordDateTime, ReceivedFrom, Pages, FileNumber, Consideration, UCCDesc, Notes, ReleasedBy, ReturnTo, ReturnAdd1, ReturnAdd2, ReturnCity, ReturnState, ReturnZip, DateReturned, ValidatedDate)" & _
                                " VALUES ('" & SQLSafe(sDocNumber, False) & "', " & DeptID & ", " & sDD & ", <DT>" & sDR & " " & sRecordTime & "</DT>, '" & _
                                SQLSafe(sRF, False) & "', " & sPgs & ", '" & SQLSafe(sFN, False) & "', " & sCon & ", '" & SQLSafe(sRD, False) & "', '" & SQLSafe(sNotes, False) & "', '" & _
                                SQLSafe(sReleasedBy, False) & "', '" & SQLSafe(mReturnTo.Name, False) & "', '" & SQLSafe(mReturnTo.Address1, False) & "', '" & SQLSafe(mReturnTo.Address2, False) & "', '" & _
                                SQLSafe(mReturnTo.City, False) & "', '" & SQLSafe(mReturnTo.State, False) & "', '" & SQLSafe(mReturnTo.Zip, False) & "', " & sRT & ", " & sRB & ")"
            Else
                sCMD = "UPDATE Documents SET DocNumber = '" & SQLSafe(sDocNumber, False) & "', DepartmentID = " & DeptID & ", DocumentDate = " & sDD & ", RecordDateTime = <DT>" & sDR & " " & sRecordTime & "</DT>, ReceivedFrom = '" & SQLSafe(sRF, False) & _
                       "', Pages = " & sPgs & ", FileNumber = '" & SQLSafe(sFN, False) & "', Consideration = " & sCon & ", UCCDesc = '" & SQLSafe(sRD, False) & "', Notes = '" & _
                       SQLSafe(sNotes, False) & "', ReleasedBy = '" & SQLSafe(sReleasedBy, False) & "', ReturnTo = '" & _
                       SQLSafe(mReturnTo.Name, False) & "', ReturnAdd1 = '" & SQLSafe(mReturnTo.Address1, False) & "', ReturnAdd2 = '" & SQLSafe(mReturnTo.Address2, False) & "', ReturnCity = '" & _
                       SQLSafe(mReturnTo.City, False) & "', ReturnState = '" & SQLSafe(mReturnTo.State, False) & "', ReturnZip = '" & SQLSafe(mReturnTo.Zip, False) & "', DateReturned = " & sRT & ", ValidatedDate = " & sRB & " WHERE DocID = " & lDocID
            End If

            selectCommand.Transaction = tTrans
            selectCommand.Connection = conDocs
            selectCommand.CommandText = SQLCompat(sCMD)
            selectCommand.ExecuteNonQuery()

            If bIsNewDoc Then
                'Look up new DocID value
                sCMD = "SELECT DocID FROM Documents WHERE DocNumber = '" & sDocNumber & "' AND DepartmentID = " & DeptID & ""
                selectCommand.CommandText = sCMD
                lDocID = Val(selectCommand.ExecuteScalar() & "")
            End If

            If bIsNewDoc Then
            Else
                bDocumentEventOK = True
            End If

            If txtDateReturned.Text <> sReturnedDate Then
                sNewDate = txtDateReturned.Text
                If IsDate(sNewDate) Then
                    sNewDate = DateTime.Parse(sNewDate).ToShortDateString
                    sReturnedDate = sNewDate
                    txtDateReturned.Text = sNewDate
                End If
                If FromWorkflow Then
                    WorkflowTaskComplete(lDocID, ScanWorkflowTask.MarkReturn, conDocs, tTrans, False, "Return date set to " & sNewDate & ".")
                    UpdateWorkflowGrid(lDocID)
                    bDocModified = True
                Else
                    LogEvent("Modified", "Return date set to " & sNewDate & ".", EventLogItemType.Document, lDocID, conDocs, tTrans)
                End If
                bDocumentEventOK = False
            End If

            If txtDateValidated.Text <> sValidatedDate Then
                sNewDate = txtDateValidated.Text
                If IsDate(sNewDate) Then
                    sNewDate = DateTime.Parse(sNewDate).ToShortDateString
                    sValidatedDate = sNewDate
                    txtDateValidated.Text = sNewDate
                End If
                If Not OpenedFrom = DocOpenSource.ValidationQueue Then
                    LogEvent("Modified", "Validated date set to " & sNewDate & ".", EventLogItemType.Document, lDocID, conDocs, tTrans)
                    bDocumentEventOK = False
                End If
            End If

            If Not bIsNewDoc And sDocNumber <> DocNumber Then
                LogEvent("Modified", "Document Number changed from " & DocNumber & " to " & sDocNumber & ".", EventLogItemType.Document, lDocID, conDocs, tTrans)
                bDocumentEventOK = False
            End If

            If FromWorkflow Then
                If OpenedFrom = DocOpenSource.IndexQueue And bIndexingComplete Then
                    'It came from the indexing queue and it's done
                    'Ask to see if it should be automatically marked indexed
                    If MessageBox.Show("Would you like to mark this document as indexed?", "Document Workflow", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        WorkflowTaskComplete(lDocID, ScanWorkflowTask.MarkIndexed, conDocs, tTrans, False, "Document marked indexed by user.")
                        UpdateWorkflowGrid(lDocID)
                        bDocModified = True
                        bDocumentEventOK = False
                    End If
                ElseIf OpenedFrom = DocOpenSource.ValidationQueue Then
                    Dim bValidDocument As Boolean = True

                    If mValidator IsNot Nothing Then
                        'Make sure that all validation has been done satisfactorily
                        For Each mValidationInfo In mValidator.RekeyFields.Values
                            If Not mValidationInfo.Valid Then
                                bValidDocument = False
                                Exit For
                            End If
                        Next
                    End If

                    If bValidDocument Then
                        'User is validating
                        If MessageBox.Show("Would you like to mark this document as validated?", "Document Workflow", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                            WorkflowTaskComplete(lDocID, ScanWorkflowTask.ValidateDocument, conDocs, tTrans, False, "Validated date set to " & Now.ToShortDateString)

                            'Update the document validated date
                            'Mark the document validated
                            sCMD = "UPDATE Documents SET ValidatedDate = '" & Now.ToShortDateString & "' WHERE DocID = " & lDocID
                            selectCommand.CommandText = sCMD
                            selectCommand.ExecuteNonQuery()

                            txtDateValidated.Text = Now.ToShortDateString
                            UpdateWorkflowGrid(lDocID)
                            bDocModified = True
                            bDocumentEventOK = False
                        End If
                    End If


                ElseIf OpenedFrom = DocOpenSource.ScanQueue Then
                    'User is marking as scanned, just check it in
                    bDocModified = True
                End If
            End If

            'Save Parties
            DocNumber = sDocNumber
            SaveParties(PartyType.GrantorType, conDocs, tTrans)
            SaveParties(PartyType.GranteeType, conDocs, tTrans)

            'Save Doc classes
            SaveDocClasses(conDocs, tTrans)

            'Save doc types
            SaveDocTypes(conDocs, tTrans)

            'Save Related
            SaveRelated(conDocs, tTrans)

            'Save Legals
            SaveLegals(conDocs, tTrans)

            'Save custom field values
            SaveCustomFieldValues(conDocs, tTrans)

            'Save Assessor Numbers
            SaveAssessorNumbers(conDocs, tTrans)

            SaveCollateral(conDocs, tTrans)

            If Not bDontChangeWorkflow Then
                If bIsNewDoc Then
                    'Workflow
                    WorkflowTaskComplete(lDocID, ScanWorkflowTask.IndexDocument, conDocs, tTrans, False, "")
                Else
                    If OpenedFrom = DocOpenSource.ScanQueue Then
                        'Look for all pages scanned for a complete document
                        If Val(sPgs) > 0 And Val(sPgs) = RecordedImageCount() Then
                            WorkflowTaskComplete(lDocID, ScanWorkflowTask.ScanDocument, conDocs, tTrans, False, "Images processed through document screen.")
                        End If
                    End If
                End If
            Else
                'Bypassing workflow, update workflow events, depending on changes made
                If bIsNewDoc Then
                    LogEvent("Created", "Document " & sDocNumber & " was created via Direct Indexing.", EventLogItemType.Document, lDocID, conDocs, tTrans)
                End If
            End If

            If bDocumentEventOK Then
                'Just make sure that the mod event has been logged by a workflow process before adding it explicitly
                LogEvent("Modified", "Document " & sDocNumber & " was modified by user.", EventLogItemType.Document, lDocID, conDocs, tTrans)
            End If

            If bIsNewDoc Then
                'Assign creator, created datetime, and last modified values if it is a new document
                SaveDocCreator(conDocs, tTrans)
                SaveDocLastModifiedBy(conDocs, tTrans)
            Else
                'Assign last modified values only
                SaveDocLastModifiedBy(conDocs, tTrans)
            End If


            'Save the images associated with the doc
            Try
                If Not bSkipImageSave Then
                    SaveImages(conDocs, tTrans)
                End If
            Catch ex As Exception
                LogEvent("Error saving images", "Error details: " & ex.Message)
                bTransError = True
            End Try

            If bDocModified And Not bTransError Then
                CheckinDoc(lDocID)
            End If

            Catch
                tTrans.Rollback()
                conDocs.Close()
                Throw
            End Try
            If Not bTransError Then
                tTrans.Commit()
            Else
                tTrans.Rollback()
            End If

            If BackIndexMode Then
                If GetOption("di_autoprint_label") = "yes" Then
                    Dim lDef As New LabelDefinition

                    If lDocID > 0 Then

                        Dim defaultLabel As String = GetOption("default_doc_label")

                        If defaultLabel = "" Then
                            ShowToast("No default label specified.", 4000)
                        Else
                            lDef.Open(defaultLabel)
                            lDef.PrintDocLabels(lDocID, False, False, Nothing)
                        End If
                    End If
                End If
            End If

            tTrans.Dispose()


            LoadThumbs()
            If tvThumbs.Items.Count > 0 Then
                tvThumbs.Items(iCurrentImage - 1).Selected = True
                tvThumbs.EnsureVisible(iCurrentImage - 1)
            End If

            ' A rolled-back save leaves the form as it was: a new document stays new, unsaved and open
            ' for editing, so the next save inserts it again.
            If Not bTransError Then
                If bIsNewDoc Then
                    SetAutoDocMode(False)
                    txtDocID.Text = sDocNumber
                    bIsNewDoc = False
                End If

                bDirty = False
                bEditMode = False

                SetControlLockState(True)
                SetFormCaption()

                UpdateTools()

                UpdateLegalEditStatus()
                UpdateRelatedEditStatus()

                LoadDocInstruments()

                If bPT55Instrument Then
                    sCMD = "SELECT DocID FROM PT55 WHERE DocID = " & lDocID
                    selectCommand.CommandText = sCMD
                    j = Val(selectCommand.ExecuteScalar() & "")
                    If j = 0 Then
                        'Create a new PT55 record?
                        If MessageBox.Show("Would you like to create a PT-55 record?", "Create PT-55", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            OpenPT55()
                        End If
                    End If
                End If
            End If

            selectCommand.Dispose()
            conDocs.Close()
            conDocs.Dispose()

            If bSkipImageSave Then
                LoadImages()
                LoadThumbs()
            End If

            txtNotes.SelectionStart = 0
            txtNotes.SelectionLength = 0
            txtNotes.ScrollToCaret()
            ExportedToNDRIN = False
            UpdateNDRINDisplay()


            GC.Collect()

            If bTransError Then
                MessageBox.Show("An error occured while saving document images.  Changes have not been saved.", "Error saving images", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            Return True
        Else
            Return False
        End If

    End Function

    Public Sub SaveDocCreator(ByVal con As OleDb.OleDbConnection, ByVal tTrans As OleDb.OleDbTransaction)
        Dim mCommand As New OleDb.OleDbCommand
        Dim sCMD As String

        sCMD = "UPDATE Documents SET CreatorID = " & CurrentUser.UserID & ", CreateDateTime = '" & ServerTime(Now) & "' WHERE DocID = " & lDocID

        mCommand.Connection = con
        mCommand.Transaction = tTrans
        mCommand.CommandText = sCMD

        mCommand.ExecuteNonQuery()

        mCommand.Dispose()

    End Sub

    Public Sub SaveDocLastModifiedBy(ByVal con As OleDb.OleDbConnection, ByVal tTrans As OleDb.OleDbTransaction)
        Dim mCommand As New OleDb.OleDbCommand
        Dim sCMD As String

        sCMD = "UPDATE Documents SET LastModID = " & CurrentUser.UserID & ", LastModDateTime = '" & ServerTime(Now) & "' WHERE DocID = " & lDocID

        mCommand.Connection = con
        mCommand.Transaction = tTrans
        mCommand.CommandText = sCMD

        mCommand.ExecuteNonQuery()

        mCommand.Dispose()

    End Sub


    Public Sub SaveParties(ByVal ptType As PartyType, ByVal con As OleDb.OleDbConnection, ByVal tTransaction As OleDb.OleDbTransaction)
        Dim mCommand As New OleDb.OleDbCommand
        Dim dtParties As New DataTable
        Dim sCMD As String
        Dim da As New OleDb.OleDbDataAdapter
        Dim i, j, iPartyID, iSortOrder As Long
        Dim sPartyName As String
        Dim gv As PartyListEdit

        Dim sAddress1, sAddress2, sCity, sState, sZip As String
        Dim sPartyFirstName, sPartyLastName As String

        mCommand.Connection = con
        mCommand.Transaction = tTransaction

        If ptType = PartyType.GrantorType Then
            j = 1
            gv = pleGrantors
        Else
            j = 2
            gv = pleGrantees
        End If


        i = gv.GridView1.DataRowCount

        If gv.GridView1.IsEditing Then
            gv.GridView1.UpdateCurrentRow()
        End If

        Dim i1 As Long = 1

        'Just delete all the associated address records and recreate them
        sCMD = "DELETE FROM PartyAddresses WHERE PartyID IN (SELECT PartyID FROM Parties WHERE DocID = " & _
        lDocID & " AND PartyType = " & j & ")"

        mCommand.CommandText = sCMD
        mCommand.ExecuteNonQuery()

        'just delete the all the party names
        sCMD = "DELETE FROM PT55PartyNames WHERE PartyID IN (SELECT PartyID FROM Parties WHERE DocID = " & _
        lDocID & " AND PartyType = " & j & ")"

        mCommand.CommandText = sCMD
        mCommand.ExecuteNonQuery()

        'Just delete all the party records, by doc and type
        sCMD = "DELETE FROM Parties WHERE DocID = " & lDocID & " AND PartyType = " & j


        mCommand.CommandText = sCMD
        mCommand.ExecuteNonQuery()

        Dim r As DataRow
        For Each r In gv.DataSource.Rows
            sPartyName = r("PartyName") & ""
            iSortOrder = r("SortOrder") & ""
            sAddress1 = r("Address1") & ""
            sAddress2 = r("Address2") & ""
            sCity = r("City") & ""
            sState = r("State") & ""
            sZip = r("Zip") & ""
            sPartyFirstName = r("FirstName") & ""
            sPartyLastName = r("LastName") & ""


            'Insert a new party record
            sCMD = "INSERT INTO Parties (DocID, PartyType, PartyName, SortOrder) VALUES (" & lDocID & ", " & j & ", '" & SQLSafe(sPartyName, False) & "', " & iSortOrder & ")"
            mCommand.CommandText = sCMD
            mCommand.ExecuteNonQuery()


            sCMD = "SELECT PartyID FROM Parties WHERE DocID = " & lDocID & " AND PartyType = " & j & " AND SortOrder = " & iSortOrder

            mCommand.CommandText = sCMD

            iPartyID = mCommand.ExecuteScalar & ""

            'Insert a new address record
            SavePartyAddress(iPartyID, sAddress1, sAddress2, sCity, sState, sZip, con, tTransaction)


            If sPartyFirstName & sPartyLastName <> "" Then
                sCMD = "INSERT INTO PT55PartyNames (PartyID, FirstName, LastName) VALUES (" & iPartyID & ", '" & _
                SQLSafe(sPartyFirstName, False) & "', '" & _
                SQLSafe(sPartyLastName, False) & "')"

                mCommand.CommandText = sCMD
                mCommand.ExecuteNonQuery()
            End If
        Next

        mCommand.Dispose()
    End Sub



    Public Sub SaveParties2(ByVal ptType As PartyType, ByVal tTransaction As OleDb.OleDbTransaction)
    End Sub

#Region " Class Members "

    'Storing the date to show when the doc is modified

    'These members are needed to see if the document was called
    'from the workflow form

#End Region
End Class

End Namespace
