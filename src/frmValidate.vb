' A modal dialog that asks the user to choose between an original and a new value. Callers set
' OldValue and NewValue before showing it, and Load puts both values into the button captions. A
' choice, by button or by Alt shortcut, sets SelectedValue, Override and DialogResult and then
' closes the form.
Namespace BrateNo
Public Class frmValidate
    Inherits System.Windows.Forms.Form

    Private mNewValue As String
    Private mOldValue As String
    Private mSelected As String
    ''' <summary>
    ''' True only after the new value is chosen. Cancel leaves it as it was, which is False on a
    ''' fresh instance.
    ''' </summary>
    Private mOverride As Boolean

    Friend Property NewValue() As String
        Get
            Return mNewValue
        End Get
        Set(ByVal Value As String)
            mNewValue = Value
        End Set
    End Property

    Friend Property OldValue() As String
        Get
            Return mOldValue
        End Get
        Set(ByVal Value As String)
            mOldValue = Value
        End Set
    End Property
    Friend ReadOnly Property SelectedValue() As String
        Get
            Return mSelected
        End Get
    End Property
    Friend ReadOnly Property Override() As Boolean
        Get
            Return mOverride
        End Get
    End Property
    Private Sub frmValidate_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Cancel gets focus, so pressing Enter dismisses the dialog without making a choice.
        btnCancel.Focus()
    End Sub

    Private Sub frmValidate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+N and Alt+O match the &n and &o access keys in the button captions.
        If e.Alt And e.KeyCode = Keys.N Then
            UseNewValue()
            Exit Sub

        ElseIf e.Alt And e.KeyCode = Keys.O Then
            UseOriginalValue()
            Exit Sub

        End If
    End Sub

    Private Sub frmValidate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption's second line shows the value itself.
        btnUseOriginal.Text = "Use &original value:" & Environment.NewLine & mOldValue
        btnUseNew.Text = "Use &new value:" & Environment.NewLine & mNewValue
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel clears the selection but leaves mOverride unchanged.
        mSelected = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub UseNewValue()
        mOverride = True
        mSelected = mNewValue
        ' ShowDialog callers read OK here, then check SelectedValue and Override for the choice.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub UseOriginalValue()
        mOverride = False
        mSelected = mOldValue
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnUseOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseOriginal.Click
        UseOriginalValue()
    End Sub

    Private Sub btnUseNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseNew.Click
        UseNewValue()
    End Sub

End Class
End Namespace
