' Alert form that, in the Toast style, slides up at the right edge of the primary screen's working
' area by growing its height in ten steps, and closes when clicked. ShowAlert branches on the
' style set through DisplayStyle, so set that property before calling it.
Imports System.Threading

Namespace BrateNo
Public Class ctlToastBase

    Enum DisplayStyleEnum
        Toast
        FadeIn
        ToastLeft
    End Enum

    Private mDispStyle As DisplayStyleEnum
    Private mTimeout As Integer
    Private mOriginalFrame As Rectangle

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Sub ShowAlert()
        Dim iCtr As Integer
        Dim mTimer As New System.Windows.Forms.Timer

        ' Save the original frame
        mOriginalFrame = Me.DisplayRectangle

        Select Case mDispStyle

            Case DisplayStyleEnum.Toast

                Me.Height = 1
                Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
                Me.Top = Screen.PrimaryScreen.WorkingArea.Bottom

                Me.Show()

                ' Each step sets the height to iCtr tenths of the saved height and moves Top up by
                ' the same amount, then pauses 10 ms. For example, a 200-pixel frame at step 3 is
                ' 60 high, with its top 60 above the working-area bottom.
                For iCtr = 1 To 10

                    Me.Height = mOriginalFrame.Height * (iCtr / 10)
                    Me.Top = Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height

                    Thread.Sleep(10)

                Next

            Case DisplayStyleEnum.FadeIn

            Case DisplayStyleEnum.ToastLeft

        End Select

    End Sub

    Property DisplayStyle() As DisplayStyleEnum
        Get
            DisplayStyle = mDispStyle
        End Get
        Set(ByVal value As DisplayStyleEnum)
            mDispStyle = value
        End Set
    End Property

    Property Timeout() As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal value As Integer)
            mTimeout = value
        End Set
    End Property

    Private Sub ctlToastBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ctlToastBase_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        ' A click anywhere on the form body dismisses the alert.
        Me.Close()
    End Sub

End Class
End Namespace
