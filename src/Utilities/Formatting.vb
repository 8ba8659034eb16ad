Namespace BrateNo.Utilities.Keys
''' <summary>
''' Options keys of the party name formats (GrantorGranteeNameFormatControl.FormatKey).
''' </summary>
Public Class Formatting

    Public Const eRecordingNameFormat As String = "erecording_partyname_format"
    ''' <summary>
    ''' The key that database update 124 adds to Options.
    ''' </summary>
    Public Const LicenseNameFormat As String = "license_partyname_format"

End Class
End Namespace
