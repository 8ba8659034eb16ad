Imports BrateNo.LegalUtil

Namespace Libraries
    ''' <summary>
    ''' LegalUtil.Util, behind the legal editor (VROOSL's grid, the lot range of the document form)
    ''' and the legal search (LegalCompare ANDed with the searched legal's bits).
    ''' </summary>
    Public Class LegalUtilTests

        ' Cells are numbered row by row from the north-west corner of the section.
        Private Shared Function Bits(ParamArray cells() As Integer) As Integer
            Return cells.Sum(Function(c) 1 << c)
        End Function

        <Theory>
        <InlineData("ALL", &HFFFF)>
        <InlineData("NE4", &HCC)>
        <InlineData("S2", &HFF00)>
        <InlineData("W2", &H3333)>
        <InlineData("N2NE4", &HC)>
        <InlineData("SW4SE4", &H4000)>
        <InlineData("NE1/4 SW1/4", &H200)>
        <InlineData("Lot 3, NW4, S2NE4", &HF3)>
        <InlineData("Lot 3 of Block 2", 0)>
        Public Sub LegalBitsMarkTheSixteenthsTheLegalCovers(legal As String, expected As Integer)
            Assert.Equal(expected, New Util().GetLegalBits(legal))
        End Sub

        <Fact>
        Public Sub MatrixIsWhatVROOSLWritesBack()
            ' VROOSL writes "N2, SE4" for the north half and the south-east quarter.
            Dim matrix As Boolean() = New Util().GetLegalMatrix("N2, SE4")
            Dim expected As Integer = Bits(0, 1, 2, 3, 4, 5, 6, 7, 10, 11, 14, 15)

            Assert.Equal(16, matrix.Length)
            For i As Integer = 0 To 15
                Assert.Equal((expected And (1 << i)) <> 0, matrix(i))
            Next
        End Sub

        <Fact>
        Public Sub SearchFindsOverlappingLegalsOnly()
            Dim u As New Util()
            ' The search matches rows whose LegalCompare shares a bit with the searched legal.
            Assert.True((u.GetLegalBits("NE4") And u.GetLegalBits("N2")) > 0)
            Assert.True((u.GetLegalBits("SE4NE4") And u.GetLegalBits("E2")) > 0)
            Assert.Equal(0, u.GetLegalBits("NW4") And u.GetLegalBits("SE4"))
        End Sub

        <Theory>
        <InlineData("1", "4", "1,2,3,4")>
        <InlineData("08", "11", "08,09,10,11")>
        <InlineData("B7", "B9", "B7,B8,B9")>
        <InlineData("a", "c", "A,B,C")>
        <InlineData("5", "5", "5")>
        Public Sub LotRangeListsEveryLot(lotFrom As String, lotTo As String, expected As String)
            Dim u As New Util()
            Assert.True(u.RangeIsValid(lotFrom, lotTo))
            Assert.Equal(expected, String.Join(",", u.GetLotRange(lotFrom, lotTo)))
        End Sub

        <Theory>
        <InlineData("9", "3")>
        <InlineData("A1", "B3")>
        <InlineData("1", "C")>
        <InlineData("", "4")>
        Public Sub InvalidLotRangeIsRefusedAndGivesNoLots(lotFrom As String, lotTo As String)
            Dim u As New Util()
            Assert.False(u.RangeIsValid(lotFrom, lotTo))
            Assert.Empty(u.GetLotRange(lotFrom, lotTo))
        End Sub

    End Class
End Namespace
