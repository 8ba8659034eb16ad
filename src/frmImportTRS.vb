' Copies township, range and section rows from dBase tables into a TRS table, and separately
' downloads a zip file over HTTP to the desktop with progress shown on the form. The import reads
' through ODBC and writes each row through an OLE DB connection built from DBConStr. The download
' asks for the file size first and skips the transfer when the size is unknown.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Net
Imports System.IO

Namespace BrateNo
Public Class frmImportTRS

	Private Sub frmImportTRS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub


	''' <summary>
	''' Both connections stay open together so each record read is inserted immediately, one TRS row
	''' per joined twnshp/first record.
	''' </summary>
	Sub DoImport()
		Dim oConO As New OdbcConnection
		Dim oConS As New OleDbConnection
		Dim cmdO As New OdbcCommand
		Dim cmdS As New OleDbCommand
		Dim drO As Odbc.OdbcDataReader = Nothing
		Dim strSQL As String

		' DefaultDir is the folder typed into txtImportPath; each .dbf file there is queried as a
		' table.
		oConO.ConnectionString = "Driver={Microsoft dBase Driver (*.dbf)};" & _
					"DriverId=533;FIL=dBase 5.0;DefaultDir=" & Me.txtImportPath.Text
		Try
		oConO.Open()
		cmdO.Connection = oConO
		oConS.ConnectionString = DBConStr
		oConS.Open()
		cmdS.Connection = oConS

		strSQL = "SELECT twnshp.town, twnshp.twnfrt, twnshp.twndir, twnshp.range, twnshp.rngfrt, twnshp.rngdir, first.sectn " & _
		  "FROM twnshp INNER JOIN [first] ON twnshp.lndkey = first.lndkey ORDER BY twnshp.town, twnshp.range, first.sectn"
		cmdO.CommandText = strSQL
		drO = cmdO.ExecuteReader()

		While drO.Read
			' Appending "" turns a DBNull field into an empty string instead of throwing.
			Dim strTwp As String = drO("town") & ""
			Dim strTwpDir As String = drO("twndir") & ""
			Dim strTwpFrac As String = drO("twnfrt") & ""
			Dim strRng As String = drO("range") & ""
			Dim strRngDir As String = drO("rngdir") & ""
			Dim strRngFrac As String = drO("rngfrt") & ""
			Dim strSec As String = drO("sectn") & ""

			' Val keeps only the leading number, so "012" becomes "12" and non-numeric text
			' becomes "0".
			strTwp = Val(strTwp)
			strRng = Val(strRng)
			strSec = Val(strSec)
			' Zero or non-numeric fractions are stored as empty rather than "0".
			If Val(strTwpFrac) = 0 Then strTwpFrac = ""
			If Val(strRngFrac) = 0 Then strRngFrac = ""

			strSQL = "INSERT INTO TRS (Township, TwpDir, TwpFrac, Range, RgeDir, RgeFrac, Section) VALUES (?, ?, ?, ?, ?, ?, ?)"
			cmdS.CommandText = strSQL
			' The command is reused per row, so parameters are cleared first; OLE DB binds "?" by
			' position, so the add order must match the column list.
			cmdS.Parameters.Clear()
			cmdS.Parameters.AddWithValue("@Township", strTwp)
			cmdS.Parameters.AddWithValue("@TwpDir", strTwpDir)
			cmdS.Parameters.AddWithValue("@TwpFrac", strTwpFrac)
			cmdS.Parameters.AddWithValue("@Range", strRng)
			cmdS.Parameters.AddWithValue("@RgeDir", strRngDir)
			cmdS.Parameters.AddWithValue("@RgeFrac", strRngFrac)
			cmdS.Parameters.AddWithValue("@Section", strSec)
			cmdS.ExecuteNonQuery()
		End While
		Finally
		If drO IsNot Nothing Then drO.Close()
		cmdO.Dispose()
		oConO.Close()
		oConO.Dispose()
		cmdS.Dispose()
		oConS.Close()
		oConS.Dispose()
		End Try
	End Sub

	Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
		DoImport()
		MessageBox.Show("Done")
	End Sub

	''' <summary>
	''' A HEAD request reads content-length first; a zero, missing or failed size skips the
	''' download.
	''' </summary>
	Sub DownloadFromWeb()
		Dim oSvrClient As New WebClient
		Dim buff(1023) As Byte
		Dim bytesRead As Long = 0
		Dim bytesTotal As Long
		Dim total As Long

		Dim strURL As String = "http://www.geocommunicator.gov/shapefilesall/county/MT/Flathead_County.zip"

		Dim req As HttpWebRequest
		Dim res As HttpWebResponse
		req = HttpWebRequest.Create(strURL)
		req.Method = "HEAD"
		Try
			res = req.GetResponse()
			bytesTotal = res.Headers("content-length")
			res.Close()
		Catch ex As WebException
			MessageBox.Show(ex.Message, "Document Pro", MessageBoxButtons.OK, MessageBoxIcon.Stop)
		End Try

		If bytesTotal > 0 Then
			Dim strTempFile As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\gis.zip"
			Dim diskFile As New FileStream(strTempFile, FileMode.Create)
			Dim srvrStream As Stream = Nothing
			Try
			srvrStream = oSvrClient.OpenRead(strURL)

			pbDownload.Maximum = 100

			Do
				bytesRead = srvrStream.Read(buff, 0, buff.Length)
				total += bytesRead
				If bytesRead > 0 Then
					diskFile.Write(buff, 0, bytesRead)
				End If

				' Percent received, e.g. 512 of 2048 bytes gives 25.
				pbDownload.Value = total / bytesTotal * 100
				lblDownloadStatus.Text = "Downloading...  received " & Int(total / 1024) & " of " & Int(bytesTotal / 1024) & " KB."
				' The loop runs on the UI thread, so DoEvents lets the bar and label repaint.
				Application.DoEvents()
			Loop Until bytesRead = 0

			lblDownloadStatus.Text = "Download complete."
			Finally
			If srvrStream IsNot Nothing Then srvrStream.Close()
			diskFile.Flush()
			diskFile.Close()
			End Try
		End If

		oSvrClient.Dispose()
	End Sub

	Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
		' Disabled while DoEvents runs so a second click cannot start another download.
		btnDownload.Enabled = False
		Try
			DownloadFromWeb()
		Finally
			btnDownload.Enabled = True
		End Try
	End Sub
End Class
End Namespace
