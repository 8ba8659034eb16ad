Imports System.ComponentModel
Imports System.Globalization

Namespace BrateNo
''' <summary>
''' Remembers where a form was and how big, per user, in the user option "WS_" and the form's
''' name, as "left,top,width,height". Attach (from the form's Load) puts the form back; closing the
''' form stores it again. TrackPosition and TrackSize choose what is restored.
''' </summary>
Public Class WindowSaver
    Inherits Component

    Private WithEvents _form As Form
    Private _trackPosition As Boolean = True
    Private _trackSize As Boolean = True

    Public Sub New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub

    Public Property TrackPosition() As Boolean
        Get
            Return _trackPosition
        End Get
        Set(ByVal value As Boolean)
            _trackPosition = value
        End Set
    End Property

    Public Property TrackSize() As Boolean
        Get
            Return _trackSize
        End Get
        Set(ByVal value As Boolean)
            _trackSize = value
        End Set
    End Property

    Public Sub Attach(ByVal form As Form)
        _form = form

        Dim parts() As String = GetOptionByUser(OptionKey(), CurrentUser.UserID).Split(","c)
        If parts.Length <> 4 Then Exit Sub

        Dim b(3) As Integer
        For i As Integer = 0 To 3
            If Not Integer.TryParse(parts(i), NumberStyles.Integer, CultureInfo.InvariantCulture, b(i)) Then Exit Sub
        Next
        Dim saved As New Rectangle(b(0), b(1), b(2), b(3))

        If _trackSize And saved.Width > 0 And saved.Height > 0 Then
            _form.Size = saved.Size
        End If
        ' A place off every screen (a monitor since removed) is not restored.
        If _trackPosition And Screen.FromRectangle(saved).WorkingArea.IntersectsWith(saved) Then
            _form.StartPosition = FormStartPosition.Manual
            _form.Location = saved.Location
        End If
    End Sub

    Private Sub _form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles _form.FormClosing
        Dim r As Rectangle = _form.Bounds
        If _form.WindowState <> FormWindowState.Normal Then r = _form.RestoreBounds

        SetOptionByUser(OptionKey(), CurrentUser.UserID, String.Format(CultureInfo.InvariantCulture, "{0},{1},{2},{3}", r.Left, r.Top, r.Width, r.Height))
    End Sub

    Private Function OptionKey() As String
        Return "WS_" & _form.Name
    End Function
End Class
End Namespace
