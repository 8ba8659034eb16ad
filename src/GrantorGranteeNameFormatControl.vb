' A user control for building a party-name format string and for mapping its PartyFormatType
' setting to an options key. Clicking a name-part label appends that label's caption to the format
' text box. Format is a plain designer property that only feeds FormatKey. CurrentFormat reads and
' writes the text box directly, so the text box holds the format string.
Imports System.ComponentModel

Namespace BrateNo
Public Class GrantorGranteeNameFormatControl

    Dim _format As PartyFormatType = PartyFormatType.Document
    Dim _currentFormat As String = String.Empty


    <Description("Describes the string to use for retrieving the value from the Options table."), Category("Data")> _
    Public Property Format() As PartyFormatType
        Get
            Return _format
        End Get
        Set(ByVal value As PartyFormatType)
            _format = value
        End Set
    End Property

    ''' <summary>
    ''' This is an empty string for every format except eRecorded and MarriageLicesne, including the
    ''' default Document.
    ''' </summary>
    ReadOnly Property FormatKey() As String
        Get
            Return getOptionKeyForNameFormatting(_format)
        End Get
    End Property

    Property CurrentFormat() As String
        Get
            ' A null or empty box comes back as String.Empty.
            If Not String.IsNullOrEmpty(txtGrantorGranteeFormat.Text) Then
                Return txtGrantorGranteeFormat.Text
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            txtGrantorGranteeFormat.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Only the two matched formats get a key from Utilities.Keys.Formatting; Document and any
    ''' other value fall to Case Else.
    ''' </summary>
    Private Function getOptionKeyForNameFormatting(ByVal format As PartyFormatType) As String
        Dim optionKey As String = String.Empty

        Select Case format
            Case PartyFormatType.eRecorded
                optionKey = Utilities.Keys.Formatting.eRecordingNameFormat
            Case PartyFormatType.MarriageLicesne
                optionKey = Utilities.Keys.Formatting.LicenseNameFormat
            Case Else
                optionKey = ""
        End Select
        Return optionKey
    End Function

    ''' <summary>
    ''' One handler serves the three name labels; the sender is cast to Label, and its caption is
    ''' the token appended.
    ''' </summary>
    Private Sub lblNameTag_Click(sender As Object, e As System.EventArgs) Handles lblMiddleName.Click, lblLastName.Click, lblFirstname.Click
        Dim lbl As Label = sender
        Dim format As String = lbl.Text

        ' A space goes before every token except the first, so clicking labels reading "First"
        ' then "Last" on an empty box gives "First Last" with no leading space.
        If txtGrantorGranteeFormat.Text.Length > 0 Then
            format = " " & format
        End If

        txtGrantorGranteeFormat.Text = txtGrantorGranteeFormat.Text & format
    End Sub
End Class
End Namespace
