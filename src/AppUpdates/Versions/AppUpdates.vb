Imports System.IO
Imports BrateNo.CustomLayouts
Imports BrateNo.DataAccess

Namespace BrateNo.AppUpdates.Versions
''' <summary>
''' Version 1 of the application updates.
''' Initially concerns just the database.
''' </summary>
Public Class UpdateV1
    Inherits AppUpdateBase

    Public Sub New()
        Version = 1
    End Sub

    Public Overrides Function Update() As Boolean
        Try
            ' Any exception is reported as failure, so the version is not stored and the whole
            ' conversion runs again on the next upgrade.
            UpgradeReceiptsToV2()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Modifies all Receipts to V2.
    ''' </summary>
    Private Sub UpgradeReceiptsToV2()
        Dim v2 As New CustomLayouts.ReceiptLayout
        Dim files As Collection = GetReceiptFiles()


        For Each file As String In files
            If IO.File.Exists(file) Then
                v2 = New CustomLayouts.ReceiptLayout
                ' A file that OpenV1 rejects is left as it is and does not fail the update.
                If v2.OpenV1(file) Then
                    v2.Save(file)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gets the full path for the receipt files to be upgraded.
    ''' </summary>
    Public Function GetReceiptFiles() As Collection
        Dim ret As New Collection
        Dim dir As String = modMain.GetOption("resource_path")

        If Directory.Exists(dir) Then
            If Directory.Exists(dir & "\Receipts") Then
                For Each file As String In Directory.GetFiles(dir & "\Receipts", "*.dpr")
                    If Not ret.Contains(file) Then ret.Add(file)
                Next
            Else
                ' With no Receipts folder, one is created and the list stays empty. With no
                ' resource folder, nothing is done.
                Directory.CreateDirectory(dir & "\Receipts")
            End If
        End If

        Return ret
    End Function

End Class

''' <summary>
''' Version 2 of the application updates.
''' Moves app-level label definitions from Options to 
''' the ReceiptLabels.xml file.
''' </summary>
Public Class UpdateV2
    Inherits AppUpdateBase

    Public Sub New()
        Version = 2
    End Sub

    Public Overrides Function Update() As Boolean
        Dim optionsProvider As New OptionsProvider
        Dim label As String = optionsProvider.GetValueFromOptions("default_receipt_doc_label")
        Dim secondaryLabel As String = optionsProvider.GetValueFromOptions("default_receipt_doc_label2")
        Dim resourcePath As String = optionsProvider.GetValueFromOptions("resource_path")

        ' Set the label properties using a
        ' contract designed for transfering
        ' label data.
        label = label.Replace(resourcePath, String.Empty)
        ' Removes the resource path wherever it appears, to make the path relative. For example,
        ' "C:\Res\Labels\a.lbx" with "C:\Res" becomes "\Labels\a.lbx".
        secondaryLabel = secondaryLabel.Replace(resourcePath, String.Empty)

        Dim primary As New LabelContract
        primary.RelativeFilePath = label
        primary.Name = "Primary Label"
        primary.PrinterType = LabelPrinterType.Primary

        Dim secondary As New LabelContract
        secondary.RelativeFilePath = secondaryLabel
        secondary.Name = "Secondary Label"
        secondary.PrinterType = LabelPrinterType.Secondary

        Dim labels As List(Of LabelContract) = New List(Of LabelContract)
        labels.Add(primary)
        labels.Add(secondary)

        ' Save and delete
        LabelController.SaveDefinitions(labels)
        ' Options are deleted only after the definitions are saved, so an exception from saving
        ' leaves them in place for a retry.
        optionsProvider.DeleteOptionRow("default_receipt_doc_label")
        optionsProvider.DeleteOptionRow("default_receipt_doc_label2")

        Return True
    End Function
End Class
End Namespace
