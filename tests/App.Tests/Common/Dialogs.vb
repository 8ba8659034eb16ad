Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the dialogs a job opens, as a user would: each answer is used once, on the first modal form it
''' accepts, from a timer of the test's thread (it ticks inside the dialog's own loop). A dialog that no answer
''' accepts within five seconds is noted with what it says and closed.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Private ReadOnly pending As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly seen As New Dictionary(Of Form, Date)
    Private ReadOnly unexpected As New List(Of String)
    Private ReadOnly failed As New List(Of String)
    Private WithEvents ticker As New Timer With {.Interval = 100}

    Public Sub New()
        ticker.Start()
    End Sub

    ''' <summary>A form of type T (a common dialog: the form of the dialog of this type name): fill it and press
    ''' its button.</summary>
    Public Sub Answer(Of T As Form)(act As Action(Of T), Optional commonDialog As String = Nothing)
        pending.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) TypeOf f Is T AndAlso (commonDialog Is Nothing OrElse CommonDialogOf(f) = commonDialog),
            Sub(f) act(CType(f, T))))
    End Sub

    Private Shared Function CommonDialogOf(f As Form) As String
        Dim owner = f.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
        If owner Is Nothing OrElse owner.GetValue(f) Is Nothing Then Return ""
        Return owner.GetValue(f).GetType.Name
    End Function

    ''' <summary>A message box with this caption: press the button of this text.</summary>
    Public Sub Press(caption As String, button As String)
        pending.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Text = caption,
            Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = button).PerformClick()))
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso x.IsHandleCreated).ToList
            If seen.ContainsKey(f) Then
                If seen(f) <> Date.MaxValue AndAlso Now - seen(f) > TimeSpan.FromSeconds(5) Then
                    seen(f) = Date.MaxValue
                    unexpected.Add(Describe(f))
                    f.Close()
                End If
                Continue For
            End If
            Dim i = pending.FindIndex(Function(a) a.Key(f))
            If i < 0 Then
                seen(f) = Now
            Else
                Dim act = pending(i).Value
                pending.RemoveAt(i)
                seen(f) = Date.MaxValue
                Dim target = f
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        act(target)
                                                    Catch ex As Exception
                                                        ' A failed answer closes its dialog, and the test fails with the reason.
                                                        failed.Add(target.GetType.Name & ": " & ex.ToString)
                                                        target.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub

    ' The caption, the message box's text, and the labels and list items of a form.
    Private Shared Function Describe(f As Form) As String
        Dim parts As New List(Of String) From {f.GetType.Name & " """ & f.Text & """"}
        Dim text = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If text IsNot Nothing Then parts.Add(CStr(text.GetValue(f)))
        Dim all = AllControls(f)
        parts.AddRange(all.OfType(Of Label).Where(Function(l) l.Visible AndAlso l.Text <> "").Select(Function(l) l.Text))
        For Each lv In all.OfType(Of ListView)()
            parts.AddRange(lv.Items.Cast(Of ListViewItem).Select(Function(it) it.Text))
        Next
        Return String.Join(" | ", parts)
    End Function

    ''' <summary>Every answer was used, and no other dialog came up.</summary>
    Public Sub AllAnswered()
        Application.DoEvents()
        Assert.True(failed.Count = 0, "Answering a dialog failed: " & String.Join(" / ", failed))
        Assert.True(unexpected.Count = 0, "Unexpected dialog: " & String.Join(" / ", unexpected))
        Assert.True(pending.Count = 0, pending.Count & " dialog(s) did not come up.")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Stop()
        ticker.Dispose()
    End Sub
End Class
