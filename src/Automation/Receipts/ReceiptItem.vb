' Builds one receipt line for an instrument and keeps its fee amount current. The constructor
' loads the instrument's name, its fee structure and the fee inputs its active formulas refer to.
' If the instrument is a document type, the constructor also gives the line a new Document.
' Callers then set inputs by code through SetInput, and each change reruns CalculateFees, which
' puts input values into each active formula and sums the rounded results into Amount. An unknown
' instrument ID throws instead of leaving a partly filled item.
Namespace BrateNo.Automation.Receipts

    Public Class ReceiptItem
        Public Property ReceiptItemID As Integer
        Public Property FeeStructure As FeeStructure
        Public Property FeeInputs As New List(Of FeeInput)

        Public Property Document As Documents.Document
        Public Property InstrumentID As Integer
        Public Property Description As String
        Public Property Amount As Decimal

        Public Sub New(ByVal instrumentID As Integer)

            Dim dc As New ServerDataDC

            Dim Query = From i In dc.Instruments Where i.InstrumentID = instrumentID

            If Query.Any Then
                Me.InstrumentID = instrumentID
                Me.Description = Query.First.Name
                ' FeeStructure must be assigned before GetInputs runs, because GetInputs reads
                ' FeeStructure.Items to decide which inputs this item needs.
                Me.FeeStructure = New FeeStructure(instrumentID)
                Me.FeeInputs = GetInputs()

                ' For document-type instruments the Description set above is replaced with
                ' "Document".
                If Query.First.IsDocumentType Then
                    Me.Document = New Documents.Document(instrumentID, 0, Now, 0, "")
                    Me.Document.DocumentDate = Nothing
                    Me.Document.Created = Now
                    Me.Document.CreatorID = CurrentUser.UserID
                    Description = "Document"
                End If
            Else
                Throw New Exception("No instrument found with that ID.")
            End If

        End Sub

        Public Sub SetInput(ByVal inputCode As String, ByVal value As Object)

            ' Only the first input with a matching code is changed. If no code matches, nothing
            ' happens and Amount keeps its previous value.
            For Each input As FeeInput In FeeInputs
                If input.Code = inputCode Then
                    input.Value = value
                    Amount = CalculateFees()
                    Exit For
                End If
            Next

        End Sub

        Public Function GetInput(ByVal inputCode As String) As Object
            Dim r As Object
            For Each input As FeeInput In FeeInputs
                If input.Code = inputCode Then
                    r = input.Value
                    Exit For
                End If
            Next
            ' Returns Nothing when no input has the given code.
            Return r
        End Function

        Private Function ApplyInputsToDocument()
            For Each input As FeeInput In FeeInputs
                Select Case input.Code
                    Case "[pages]"
                        Document.Pages = input.Value
                    Case "[consider]"
                        Document.Consideration = input.Value
                    Case Else
                End Select
            Next
        End Function

        Private Function GetAllInputs() As List(Of FeeInput)

            Dim dc As New ServerDataDC

            Dim allInputs As New List(Of FeeInput)

            Dim query = From fi In dc.FeeInputs Order By fi.SortOrder

            For Each input As Global.BrateNo.FeeInput In query
                ' Each database row is copied into this namespace's FeeInput. Value is not among
                ' the copied fields, so every input starts out without a value.
                allInputs.Add(New FeeInput With {.Code = input.Code, .FeeInputID = input.FeeInputID, .InternalType = input.InternalType, .MaxLength = input.MaxLength, .Name = input.Name, .SortOrder = input.SortOrder, .Type = input.Type})
            Next

            Return allInputs

        End Function

        Private Function GetInputs() As List(Of FeeInput)

            Dim inputs As New List(Of FeeInput)

            Dim formula As String = ""

            For Each item As FeeItem In FeeStructure.Items
                If item.Active Then
                    ' The active formulas are joined only so one text search can be run over all
                    ' of them. For example, "[pages]*2" and "[consider]*0.01" become one string
                    ' that contains both codes.
                    formula &= item.Formula
                End If
            Next

            For Each input As FeeInput In GetAllInputs()
                ' This is a plain substring test, so an input counts as used if its code appears
                ' anywhere in any active formula. Inputs without a code are skipped.
                If input.Code <> "" AndAlso formula.Contains(input.Code) Then
                    inputs.Add(input)
                End If
            Next

            Return inputs

        End Function

        Friend Function CalculateFees() As Decimal

            Dim mcE As New ExpEval.mcCalc

            Dim formula As String

            Dim value As Double

            Dim total As Decimal

            For Each item As FeeItem In FeeStructure.Items

                ' Inactive items add nothing to the total, and their Total is left as it was.
                If Not item.Active Then Continue For

                formula = item.Formula

                For Each input As FeeInput In FeeInputs.OrderByDescending(Function(i) Len(i.Code))
                    value = 0
                    ' Nothing and empty text give 0, "True" gives 1 and "False" gives 0. Other
                    ' text goes through Val, which reads only the leading number, so "12abc" gives
                    ' 12 and "abc" gives 0.
                    If IsNothing(input.Value) Then
                    Else
                        If input.Value.ToString = "True" Then
                            value = 1
                        ElseIf input.Value.ToString = "False" Then
                            value = 0
                        ElseIf input.Value.ToString = "" Then
                        Else
                            value = Val(input.Value.ToString)
                        End If
                    End If
                    ' Each input code is replaced in the formula text with its number before
                    ' evaluation, longest code first, so a shorter code does not rewrite part of a
                    ' longer one.
                    formula = formula.Replace(input.Code, value.ToString(Globalization.CultureInfo.InvariantCulture))
                Next

                item.Total = mcE.evaluate(formula)
                ' Each item is rounded before it is added to the total, using Decimal.Round's
                ' default banker's rounding. Two items worth 0.125 each become 0.12 each, so the
                ' total is 0.24.
                item.Total = Decimal.Round(item.Total, 2)
                total += item.Total

            Next

            Return total

        End Function

    End Class

    Public Class ReceiptStatus
        Enum ReceiptCreatedStatusEnum
            Created
            Cancelled
        End Enum
        Public Property CreatedStatus As ReceiptCreatedStatusEnum

    End Class

    Public Class Refund
        Public Property Amount As Decimal
        Public Property RefundType As String
        Public Property Reference As String
    End Class

End Namespace
