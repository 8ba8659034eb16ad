' Holds the shared base for builders that assemble a SQL statement from form input. Derived
' classes implement BuildStatement and AddOperator. sqlConversion gives them the WHERE/AND
' joining. It relies on _isFirstOperator, which every call on the instance shares. The form's
' controls are copied in at construction so that retrieveControl can find them by name.
Namespace BrateNo
  Public MustInherit Class ABuilder
    Implements IBuilder

    Protected sqlStatement As New System.Text.StringBuilder
    ''' <summary>
    ''' Stays True until sqlConversion emits its first non-empty clause. That clause gets WHERE and
    ''' every later one gets AND.
    ''' </summary>
    Protected _isFirstOperator As Boolean = True
    Private _formControls As New List(Of Control)
    Protected Friend _operators As New List(Of String)
    ''' <summary>
    ''' Keyed by the caller's index. Dictionary.Add throws ArgumentException if an index is added
    ''' twice.
    ''' </summary>
    Private _tests As New Dictionary(Of Integer, String)

#Region "Interface Methods"

    Public MustOverride Function BuildStatement() As String Implements IBuilder.BuildStatement

    Public MustOverride Sub AddOperator(ByVal operatorMethod As CreateDelegateOperator) Implements IBuilder.AddOperator

    Public MustOverride Sub AddOperator(ByVal operatorMethod As String) Implements IBuilder.AddOperator

#End Region

#Region "Reinforcement By Delegates"

    Public Delegate Function CreateDelegateOperator() As String

    Private delegateMethods As New List(Of CreateDelegateOperator)

    Protected Sub AddDelegateMethod(ByVal operatorMethod As CreateDelegateOperator)
      Try
        delegateMethods.Add(operatorMethod)

      Catch ex As Exception

      End Try
    End Sub

    Protected Function GetDelegateMethods() As List(Of CreateDelegateOperator)
      Return delegateMethods
    End Function

#End Region

#Region "Construtors"

    ''' <summary>
    ''' Only the collection's direct members are copied. Controls nested inside containers are not
    ''' enumerated, so retrieveControl cannot find them.
    ''' </summary>
    Sub New(ByVal controls As System.Windows.Forms.Form.ControlCollection)
      addFormControls(controls)
    End Sub

    Public Sub New()

    End Sub

#End Region

#Region "Common Methods"

    ''' <summary>
    ''' For example, "A = 1" then "B = 2" yields " WHERE A = 1" then " AND B = 2". A Nothing or
    ''' empty value returns "" and leaves the flag unchanged.
    ''' </summary>
    Protected Function sqlConversion(ByVal value As String) As String
      Dim result As String = String.Empty

      If Not String.IsNullOrEmpty(value) Then
        If _isFirstOperator Then
          result &= " WHERE "
          _isFirstOperator = False
        Else
          result &= " AND "
        End If
        result &= value
      End If

      Return result
    End Function

    Private Sub addFormControls(ByVal controlCollection As System.Windows.Forms.Form.ControlCollection)
      For Each control As Control In controlCollection
        _formControls.Add(control)
      Next
    End Sub

    Protected Function retrieveControl(ByVal controlName As String) As Control
      ' Returns Nothing when no name matches. If names repeat, the first control in collection
      ' order wins.
      Return _formControls.Find(Function(control As Control) control.Name = controlName)
    End Function

    Protected Sub AddTestItem(ByVal test As Boolean, ByVal trueResult As String, ByVal falseResult As String, ByVal index As Integer)
      If test Then
        _tests.Add(index, trueResult)
      Else
        _tests.Add(index, falseResult)
      End If
    End Sub

#End Region

  End Class
End Namespace
