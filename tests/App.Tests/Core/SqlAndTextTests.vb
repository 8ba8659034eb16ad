Imports BrateNo

Namespace Core
    ''' <summary>
    ''' modMain's SQL and text helpers that the jobs build their statements and fields with. SetDatabase chooses
    ''' the SQL forms (and sets them even when the server can't be reached), so these tests share the program's
    ''' one connection with the database tests and run in their collection; no database is opened.
    ''' </summary>
    <Collection("Database")>
    Public Class SqlAndTextTests

        Public Sub New()
            If modMain.conMain Is Nothing Then modMain.conMain = Activator.CreateInstance(GetType(modMain).GetField("conMain").FieldType)
            Assert.False(modMain.SetDatabase("unreachable.invalid", "brateno"))
        End Sub

        <Fact>
        Public Sub CompatSqlTakesTheServersForms()
            Assert.Equal("SELECT DocID FROM Documents WHERE Void = 0 AND Verified = 1 AND RecordDateTime >= '3/4/2024' " &
                         "AND DocNumber LIKE '2024%' AND Book LIKE 'A_'",
                         modMain.SQLCompat("SELECT DocID FROM Documents WHERE Void = <FALSE /> AND Verified = <TRUE /> AND RecordDateTime >= <DT>3/4/2024</DT> " &
                                           "AND DocNumber LIKE '2024<LIKE_ANY />' AND Book LIKE 'A<LIKE_SINGLE />'"))
        End Sub

        <Fact>
        Public Sub SqlSafeDoublesQuotesAndEscapesWildcardsOnlyForLike()
            Assert.Equal("O''Brien''s 50%_off", modMain.SQLSafe("O'Brien's 50%_off"))
            Assert.Equal("O''Brien''s 50[%][_]off", modMain.SQLSafe("O'Brien's 50%_off", True))
            Assert.Equal("", modMain.SQLSafe(Nothing))
        End Sub

        ''' <summary>What FormatDocNumber does with a department's number format.</summary>
        <Fact>
        Public Sub DocumentNumberTagsArePaddedToTheirWidth()
            Assert.Equal("[year]-000042", modMain.ReplaceTag("[year]-[inc:6]", "[inc]", "42"))
            ' A value wider than the width goes in whole; other tags stay for their own turn.
            Assert.Equal("B[book]-1234567", modMain.ReplaceTag("B[book]-[inc:3]", "[inc]", "1234567"))
            Assert.Equal("B12-[inc:3]", modMain.ReplaceTag("B[book]-[inc:3]", "[book]", "12"))
            ' A tag is not taken for a longer one that starts with its name.
            Assert.Equal("[mil0]", modMain.ReplaceTag("[mil0]", "[mil]", "143512"))
        End Sub

        ''' <summary>What a date field holds after the clerk leaves it (txtDate_Leave in the search and report forms).</summary>
        <Fact>
        Public Sub TypedDatesBecomeFullDates()
            Assert.Equal("03/15/2024", modMain.AutoFormatDate("031524"))
            Assert.Equal("03/15/2024", modMain.AutoFormatDate("03152024"))
            Assert.Equal("03/15/" & Today.Year, modMain.AutoFormatDate("0315"))
            Assert.Equal("03/15/2024", modMain.AutoFormatDate("3/15/2024"))
            Assert.Equal(Format(Today, "MM/dd/yyyy"), modMain.AutoFormatDate("t"))
            Assert.Equal(Format(Today.AddDays(1 - Today.DayOfWeek), "MM/dd/yyyy"), modMain.AutoFormatDate("MON"))
            Assert.Equal("", modMain.AutoFormatDate(""))
            Assert.Null(modMain.AutoFormatDate("1332"))
        End Sub

        ''' <summary>The return-to and party address blocks of documents, searches and the PT-55 report.</summary>
        <Fact>
        Public Sub AddressBlockKeepsItsLinesWhole()
            Dim info As New modMain.CustomerInfo With {.Name = "Acme Title", .Address1 = "12 Main St", .City = "Bismarck", .State = "ND", .Zip = "58501"}
            Dim nl = Environment.NewLine
            Assert.Equal("Acme Title" & nl & "12 Main St" & nl & "Bismarck, ND  58501", modMain.FormatAddress(info))
            ' Without city, state and zip the last line is the street, with no break after it.
            info.City = Nothing : info.State = "" : info.Zip = " "
            Assert.Equal("Acme Title" & nl & "12 Main St", modMain.FormatAddress(info))
        End Sub

    End Class
End Namespace
