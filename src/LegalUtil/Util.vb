Imports System.Text.RegularExpressions

Namespace BrateNo.LegalUtil
''' <summary>
''' Helpers for legal descriptions: the quarter-quarter (sixteenth) grid of a section, the
''' LegalCompare bits made from it, and lot ranges.
''' </summary>
''' <remarks>
''' The section is a 4 x 4 grid numbered row by row from the north-west corner, as VROOSL draws it:
''' 0-3 the north row, 12-15 the south row. A legal lists aliquot parts separated by commas, each
''' read from right to left, as VROOSL writes them: "ALL", "N2", "NE4", "N2NE4" (north half of the
''' north-east quarter), "NW4SE4". "1/2" and "1/4" may stand for 2 and 4 ("NE1/4 SW1/4"); words
''' that are not aliquot parts ("Lot 3", "OF") are passed over.
''' </remarks>
Public Class Util

    Private Shared ReadOnly _partPattern As New Regex("^((NE|NW|SE|SW)4|(N|S|E|W)2)+$")
    Private Shared ReadOnly _piecePattern As New Regex("(NE|NW|SE|SW)4|(N|S|E|W)2")

    ''' <summary>
    ''' One bit per sixteenth that the legal covers (bit n for cell n), so two legals share land
    ''' when their values ANDed are above 0. A legal with no aliquot part gives 0.
    ''' </summary>
    Public Function GetLegalBits(ByVal legal As String) As Integer
        Dim matrix As Boolean() = GetLegalMatrix(legal)
        Dim bits As Integer = 0
        For i As Integer = 0 To 15
            If matrix(i) Then bits = bits Or (1 << i)
        Next
        Return bits
    End Function

    ''' <summary>
    ''' The 16 cells of the section grid, True where the legal covers the cell (wholly or in
    ''' part).
    ''' </summary>
    Public Function GetLegalMatrix(ByVal legal As String) As Boolean()
        Dim matrix(15) As Boolean
        If String.IsNullOrEmpty(legal) Then Return matrix

        Dim text As String = legal.ToUpperInvariant().Replace("1/2", "2").Replace("1/4", "4").Replace("/2", "2").Replace("/4", "4")

        For Each entry As String In Regex.Split(text, ",|;|&|\bAND\b")
            Dim chain As String = ""
            For Each word As String In entry.Split(New Char() {" "c, ControlChars.Tab, "."c}, StringSplitOptions.RemoveEmptyEntries)
                If word = "ALL" Then
                    For i As Integer = 0 To 15
                        matrix(i) = True
                    Next
                ElseIf _partPattern.IsMatch(word) Then
                    chain &= word
                End If
            Next
            If chain <> "" Then MarkChain(chain, matrix)
        Next

        Return matrix
    End Function

    ''' <summary>
    ''' The lots from lotFrom to lotTo: numbers ("1" to "4"), letters ("A" to "D"), or numbers
    ''' behind one prefix ("B1" to "B4"), keeping the zero padding of lotFrom ("01" to "03" gives
    ''' 01, 02, 03). An invalid range gives an empty list.
    ''' </summary>
    Public Function GetLotRange(ByVal lotFrom As String, ByVal lotTo As String) As List(Of String)
        Dim lots As New List(Of String)
        Dim prefix As String = Nothing, first As Integer, last As Integer, width As Integer

        If ParseNumberedLots(lotFrom, lotTo, prefix, first, last, width) Then
            For n As Integer = first To last
                lots.Add(prefix & n.ToString().PadLeft(width, "0"c))
            Next
        ElseIf IsLetterRange(lotFrom, lotTo) Then
            For c As Integer = AscW(lotFrom.Trim().ToUpperInvariant()) To AscW(lotTo.Trim().ToUpperInvariant())
                lots.Add(ChrW(c))
            Next
        End If

        Return lots
    End Function

    ''' <summary>
    ''' True when GetLotRange can list the range: both ends of one kind and lotFrom not after lotTo.
    ''' </summary>
    Public Function RangeIsValid(ByVal lotFrom As String, ByVal lotTo As String) As Boolean
        Dim prefix As String = Nothing, first As Integer, last As Integer, width As Integer
        Return ParseNumberedLots(lotFrom, lotTo, prefix, first, last, width) OrElse IsLetterRange(lotFrom, lotTo)
    End Function

#Region "Private"

    ''' <summary>
    ''' Narrows the whole section by each part of the chain from its last part to its first, then
    ''' marks the cells that the remaining area touches.
    ''' </summary>
    Private Shared Sub MarkChain(ByVal chain As String, ByVal matrix As Boolean())
        Dim pieces As MatchCollection = _piecePattern.Matches(chain)
        ' Area in cell units: columns west to east, rows north to south.
        Dim left As Double = 0, top As Double = 0, width As Double = 4, height As Double = 4

        For i As Integer = pieces.Count - 1 To 0 Step -1
            Select Case pieces(i).Value
                Case "N2" : height /= 2
                Case "S2" : height /= 2 : top += height
                Case "W2" : width /= 2
                Case "E2" : width /= 2 : left += width
                Case "NW4" : width /= 2 : height /= 2
                Case "NE4" : width /= 2 : height /= 2 : left += width
                Case "SW4" : width /= 2 : height /= 2 : top += height
                Case "SE4" : width /= 2 : height /= 2 : left += width : top += height
            End Select
        Next

        For row As Integer = 0 To 3
            For col As Integer = 0 To 3
                If col < left + width AndAlso col + 1 > left AndAlso row < top + height AndAlso row + 1 > top Then
                    matrix(row * 4 + col) = True
                End If
            Next
        Next
    End Sub

    Private Shared Function ParseNumberedLots(ByVal lotFrom As String, ByVal lotTo As String, ByRef prefix As String, ByRef first As Integer, ByRef last As Integer, ByRef width As Integer) As Boolean
        Dim lotPattern As New Regex("^(\D*)(\d{1,9})$")
        Dim mFrom As Match = lotPattern.Match(If(lotFrom, "").Trim())
        Dim mTo As Match = lotPattern.Match(If(lotTo, "").Trim())
        If Not mFrom.Success OrElse Not mTo.Success Then Return False
        If Not String.Equals(mFrom.Groups(1).Value, mTo.Groups(1).Value, StringComparison.OrdinalIgnoreCase) Then Return False

        prefix = mFrom.Groups(1).Value
        first = Integer.Parse(mFrom.Groups(2).Value)
        last = Integer.Parse(mTo.Groups(2).Value)
        width = If(mFrom.Groups(2).Value.StartsWith("0"), mFrom.Groups(2).Value.Length, 1)
        Return first <= last
    End Function

    Private Shared Function IsLetterRange(ByVal lotFrom As String, ByVal lotTo As String) As Boolean
        Dim a As String = If(lotFrom, "").Trim().ToUpperInvariant()
        Dim b As String = If(lotTo, "").Trim().ToUpperInvariant()
        Return a.Length = 1 AndAlso b.Length = 1 AndAlso Char.IsLetter(a(0)) AndAlso Char.IsLetter(b(0)) AndAlso a(0) <= b(0)
    End Function

#End Region

End Class
End Namespace
