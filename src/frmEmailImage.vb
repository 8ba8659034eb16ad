Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Text.RegularExpressions
Namespace BrateNo
''' <summary>
''' Email document images.  The images will be attached one-at-a-time until a
''' specified maximum size is reached for each message.
''' </summary>
Public Class frmEmailImage
	Private WithEvents _SMTP As New SmtpClient
	Private WithEvents _sender As New BackgroundWorker

	Private _images As New List(Of String)
#Region "Properties"
	''' <summary>
	''' List of image file names to be emailed.
	''' </summary>
	Public Property Images() As List(Of String)
		Get
			Return _images
		End Get
		Set(ByVal value As List(Of String))
			_images = value
		End Set
	End Property

	''' <summary>
	''' Message used when there are no images to send.
	''' </summary>
	Public Property Message() As MailMessage
		Get
			Return _Message
		End Get
		Set(ByVal value As MailMessage)
			_Message = value
		End Set
	End Property

	Private _imagesWithInfo As New List(Of ImageInfo)
	Private _imageGroups As New List(Of ImageGroup)

	''' <summary>
	''' Allows control to be set to automatically split the email into multiple
	''' messages based on a maximum total file size.
	''' </summary>
	Public Property SupportsSplitting() As Boolean
		Get
			Return _SupportsSplitting
		End Get
		Set(ByVal value As Boolean)
			_SupportsSplitting = value
            ' This hides the controls. When False, all images are sent in a single message.
            lblMaxMessageSize.Visible = value
            cboMaxMessageSize.Visible = value
        End Set
    End Property
#End Region

    Private Sub frmEmailImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _sender.WorkerReportsProgress = True
        _sender.WorkerSupportsCancellation = True

        ' Keys are limits in KB that GetMaxKBs parses. Values are the display text, which must
        ' stay unique because the lookup matches on it.
        _sizeList.Add(New KeyValuePair(Of String, String)("10240", "10 MB"))
        _sizeList.Add(New KeyValuePair(Of String, String)("5120", "5 MB (Recommended)"))
        _sizeList.Add(New KeyValuePair(Of String, String)("1024", "1 MB"))
        _sizeList.Add(New KeyValuePair(Of String, String)("500", "500 KB"))
        cboMaxMessageSize.Items.Clear()
        For Each size As KeyValuePair(Of String, String) In _sizeList
            cboMaxMessageSize.Items.Add(size.Value)
            If size.Value.Contains("Recommended") Then
                cboMaxMessageSize.Text = size.Value
            End If
        Next
    End Sub

    Private _sizeList As New List(Of KeyValuePair(Of String, String))

    Private _Message As New MailMessage

    Private _SupportsSplitting As Boolean = True

    ''' <summary>
    ''' Gets the size of each image being emailed and assign to ImagesWithInfo list.
    ''' </summary>
    Public Sub GetImageSizes()
		_imagesWithInfo.Clear()
		For Each imageName As String In _images
			' Files that no longer exist are skipped, so they are neither grouped nor sent.
			If File.Exists(imageName) Then
				Dim info As New ImageInfo
				Dim f As New FileInfo(imageName)
				info.ImagePath = imageName
				' CInt throws for a length above Integer.MaxValue.
				info.FileBytes = CInt(f.Length)
				_imagesWithInfo.Add(info)
			End If
		Next
	End Sub

	''' <summary>
	''' Sorts the ImagesWithInfo list into ImageGroup objects, based on the size limit
	''' passed in.
	''' </summary>
	''' <param name="maxKBPerGroup">An integer specifying the maximum size of each
	''' ImageGroup.</param>
	''' <remarks>Each group represents an email message.</remarks>
	Public Sub AssignImagesToGroups(ByVal maxKBPerGroup As Integer)
		Dim newGroup As New ImageGroup
		Dim groupBytes As Integer = 0
		_imageGroups = New List(Of ImageGroup)
		For Each image As ImageInfo In _imagesWithInfo
			' A group is closed only when it already holds bytes, so an image larger than the
			' limit still goes out alone in its own message. With a 5120 KB limit, a group at
			' 4,000,000 bytes plus a 1,500,000-byte image gives about 5371 KB, which starts a new
			' group.
			If groupBytes > 0 And (groupBytes + image.FileBytes) / 1024 > maxKBPerGroup Then
				_imageGroups.Add(newGroup)
				newGroup = New ImageGroup
				groupBytes = 0
			End If
			newGroup.Images.Add(image)
			groupBytes += image.FileBytes
		Next
		If newGroup.Images.Count > 0 Then
			_imageGroups.Add(newGroup)
		End If
	End Sub

	Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
		Dim msgInfo As New MessageInfo

		If Me.ValidateForm Then
			SetControlState(False)
			Me.Cursor = Cursors.WaitCursor
			SendProgress.Visible = True
			lblStatus.Visible = True

			If _images.Count > 0 Then
				' First assign images to the appropriate groups...
				lblStatus.Text = "Preparing images..."
				' Lets the status label repaint before the grouping work blocks the UI thread.
				Application.DoEvents()

				Me.GetImageSizes()

				Me.AssignImagesToGroups(If(_SupportsSplitting, GetMaxKBs, Integer.MaxValue))
			Else
				lblStatus.Text = "Preparing message..."
				Application.DoEvents()
			End If

			' Then send the message...
			msgInfo.To = txtTo.Text
			msgInfo.Subject = txtSubject.Text
			msgInfo.Body = txtBody.Text
            ' SendMessage runs on the worker thread. Status text reaches the label through
            ' ReportProgress and ProgressChanged.
            _sender.RunWorkerAsync(msgInfo)
		End If
	End Sub

	Public Function GetMaxKBs() As Integer
		' Used when the combo text matches no entry, for example when it is empty.
		Dim result As Integer = 5120

		For Each i As KeyValuePair(Of String, String) In _sizeList
			If i.Value = cboMaxMessageSize.Text Then
				result = CInt(i.Key)
				Exit For
			End If
		Next

		GetMaxKBs = result
	End Function

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Public Sub SetControlState(ByVal enabled As Boolean)
		txtTo.Enabled = enabled
		txtSubject.Enabled = enabled
		txtBody.Enabled = enabled
		btnTo.Enabled = enabled
		cboMaxMessageSize.Enabled = enabled
		btnSend.Enabled = enabled
		btnCancel.Enabled = enabled
	End Sub

	''' <summary>
	''' Represents the needed information for sending an email message.
	''' </summary>
	Public Structure MessageInfo
		Dim FromAddress As String
		Dim FromName As String
		Dim [To] As String
		Dim Subject As String
        Dim Body As String
    End Structure
    ''' <summary>
    ''' Sends a message with the MessageInfo details passed in.
    ''' </summary>
    ''' <param name="MessageDetails">An EmailImage.MessageInfo object containing
    ''' message information.</param>
    ''' <returns>An Exception object.</returns>
    Public Function SendMessage(ByVal MessageDetails As MessageInfo) As Exception
        Dim _passwordEncryptor As New BrateNoSecUtil.Security
        Dim msgCount As Integer = 0
        _SMTP.Host = GetOptionByUser("email_server", CurrentUser.UserID)
        Dim str As String = BrateNo.GetOptionByUser("email_port", CurrentUser.UserID)
        ' Val returns 0 for empty or non-numeric text, which leaves the SmtpClient's default port.
        If Val(str) > 0 Then
            _SMTP.Port = CInt(Val(str))
        End If
        str = GetOptionByUser("email_auth", CurrentUser.UserID)
        Dim _credentials As System.Net.NetworkCredential
        ' Authentication is used only when the option is exactly "yes". Otherwise _credentials
        ' stays Nothing and the client's credentials are left untouched.
        If str = "yes" Then
            _SMTP.UseDefaultCredentials = False
            str = GetOptionByUser("email_user", CurrentUser.UserID)
            Dim encpwd As String
            encpwd = GetOptionByUser("email_pass", CurrentUser.UserID)
            ' An empty stored password is passed through as an empty string without decrypting.
            If encpwd <> "" Then
                encpwd = _passwordEncryptor.Decrypt(encpwd, "<decryption-key>")
            End If
            _credentials = New System.Net.NetworkCredential(str, encpwd)
        End If
        str = GetOptionByUser("email_ssl", CurrentUser.UserID)
        If str = "yes" Then
            _SMTP.EnableSsl = True
        End If
        Dim _ToAddresses As List(Of String) = GetValidToAddresses(MessageDetails.To)
        Dim MyName As String = GetOptionByUser("email_name", CurrentUser.UserID)
        Dim MyAddress As String = GetOptionByUser("email_address", CurrentUser.UserID)
        If _images.Count > 0 Then
            For Each g As ImageGroup In _imageGroups
                Dim m As New MailMessage
                msgCount += 1
                If _imageGroups.Count > 1 Then
                    ' For example, "[2 of 3] Invoice" for the second of three messages.
                    m.Subject = "[" & msgCount & " of " & _imageGroups.Count & "] " & MessageDetails.Subject
                    Me._sender.ReportProgress(50, "Sending message " & msgCount & " of " & _imageGroups.Count & "...")
                Else
                    m.Subject = MessageDetails.Subject
                    Me._sender.ReportProgress(50, "Sending message...")
                End If
                For Each _to As String In _ToAddresses
                    m.To.Add(_to)
                Next
                m.From = New System.Net.Mail.MailAddress(MyAddress, MyName)
                m.Body = MessageDetails.Body
                For Each image As ImageInfo In g.Images
                    ' The attachment keeps the original file name even though its content is the
                    ' TIFF written by the Group 4 encoder.
                    m.Attachments.Add(New Attachment(GetRedactedImage(image.ImagePath), IO.Path.GetFileName(image.ImagePath)))
                Next

                Try
                    If _credentials IsNot Nothing Then _SMTP.Credentials = _credentials
                    _SMTP.Send(m)
                Catch ex As Exception
                    ' The first failed send ends the loop. Earlier groups stay sent and later ones
                    ' are not attempted. The exception is returned rather than thrown so
                    ' RunWorkerCompleted can read it from e.Result.
                    Return ex
                End Try
            Next
        Else
            ' This path reuses the caller's Message, so anything already on it, such as
            ' attachments or recipients, is kept and the To addresses are added to it.
            Dim m As MailMessage = _Message
            m.Subject = MessageDetails.Subject
            Me._sender.ReportProgress(50, "Sending message...")

            For Each _to As String In _ToAddresses
                If Not m.To.Contains(New System.Net.Mail.MailAddress(_to)) Then m.To.Add(_to)
            Next
            m.From = New System.Net.Mail.MailAddress(MyAddress, MyName)
            m.Body = MessageDetails.Body

            Try
                If _credentials IsNot Nothing Then _SMTP.Credentials = _credentials
                _SMTP.Send(m)
            Catch ex As Exception
                Return ex
            End Try
        End If
        Return Nothing
	End Function

	''' <summary>
	''' Opens a file in an AnnotateViewer control and then writes the redacted version
	''' to a MemoryStream.
	''' </summary>
	''' <param name="filename">The file name to be opened and processed.</param>
	''' <returns>A MemoryStream object which represents the redacted version of the image.</returns>
	''' <remarks>The resulting Stream object can be written to an Attachment object
	''' and attached to a MailMessage without saving the redacted file to disk.</remarks>
	Public Function GetRedactedImage(ByVal filename As String) As IO.Stream
		Dim v As New Atalasoft.Annotate.UI.AnnotateViewer
		Dim encoder As New Atalasoft.Imaging.Codec.TiffEncoder(Atalasoft.Imaging.Codec.TiffCompression.Group4FaxEncoding, False)
		Dim stream As New MemoryStream
        If File.Exists(filename) Then
            v.Open(filename, 0, True)
            ' Burn merges the annotations into the image pixels, so redactions cannot be removed
            ' from the sent copy.
            v.Burn()
            DirectCast(v, Atalasoft.Imaging.WinControls.WorkspaceViewer).Save(stream, encoder)
            ' Rewinds the stream so the Attachment reads the TIFF from its start. A missing file
            ' returns an empty stream.
            stream.Position = 0
            DirectCast(v, Atalasoft.Imaging.WinControls.WorkspaceViewer).Images.Clear()
        End If
		v.Dispose()
		Return stream
	End Function

	Private Sub _sender_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _sender.DoWork
		e.Result = Me.SendMessage(e.Argument)
	End Sub

	Private Sub _sender_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles _sender.ProgressChanged
		lblStatus.Text = e.UserState.ToString
	End Sub

	Private Sub _sender_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _sender.RunWorkerCompleted
		Dim ex As Exception = If(e.Error, DirectCast(e.Result, Exception))
		If ex IsNot Nothing Then
			MessageBox.Show(ex.Message, "Email Images", MessageBoxButtons.OK, MessageBoxIcon.Error)
			' The controls are re-enabled only on failure so the user can retry. On success the
			' form closes.
			SetControlState(True)
			Me.Cursor = Cursors.Default
			SendProgress.Visible = False
			lblStatus.Visible = False
			Application.DoEvents()
		Else
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Lookup email addresses and insert into To:
	''' </summary>
	Private Sub btnTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTo.Click
		Dim dlg As New frmEmailLookup
		If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
			If txtTo.Text.Trim.Length = 0 Then
				txtTo.Text = dlg.SelectedAddress
			Else
				' The "; " separator matches the split used when validating and sending.
				txtTo.Text &= "; " & dlg.SelectedAddress
			End If
		End If
	End Sub

	''' <summary>
	''' Verify control values before sending message.
	''' </summary>
	''' <returns>True if values are OK, False if not.</returns>
	Public Function ValidateForm() As Boolean
		Dim warn As New frmWarnList
		Dim errors As Boolean = False
        'Check "to"...
        Dim ToAddresses() As String = txtTo.Text.Split(";")
        ' An empty To box splits into one empty string, which fails the check and raises the
        ' warning.
        For Each s As String In ToAddresses
            If Not IsValidEmail(s.Trim) Then
                warn.AddWarning("One or more addresses are not valid.", True)
                errors = True
                Exit For
            End If
        Next

        If errors Then
            ' Choosing OK sends anyway. The invalid entries are then dropped when sending.
            If warn.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Return False
            End If

        End If

		Return True

	End Function

	Public Function IsValidEmail(ByVal Address As String) As Boolean
        Dim validator As New Regex("^(['_a-z0-9-]+)(\.['_a-z0-9-]+)*@([a-z0-9-]+)(\.[a-z0-9-]+)*(\.[a-z]{2,})$", _
                                   RegexOptions.IgnoreCase)
        Return validator.IsMatch(Address)
	End Function

    Public Function GetValidToAddresses(ByVal addresses As String) As List(Of String)
        Dim ToAddresses As String() = addresses.Split(";")
        Dim result As New List(Of String)

        For Each s As String In ToAddresses
            If s.Length > 0 AndAlso IsValidEmail(s.Trim) Then result.Add(s.Trim)
        Next
        Return result
    End Function
End Class
End Namespace
