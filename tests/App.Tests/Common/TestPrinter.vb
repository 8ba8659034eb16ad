Imports System.IO

''' <summary>
''' The printer for tests that print: the printer stand-in (stubs/printer/start.sh, run as TestDatabase runs the SQL
''' stand-in's script), a CUPS queue "PDF", the default printer, that puts each job as a PDF into its folder.
'''
''' <code>
''' Dim printer = TestPrinter.Start()          ' before the program prints
''' ' … the program prints …
''' Dim pdf = printer.Printed().Single         ' the PDF of each job printed since Start
''' Assert.Equal(2, TestPrinter.Pages(pdf))
''' Assert.Contains("D-12", TestPrinter.Text(pdf))
''' </code>
''' </summary>
Friend NotInheritable Class TestPrinter

    Public Const Name As String = "PDF"

    Private ReadOnly folder As String
    Private ReadOnly before As New HashSet(Of String)

    Private Sub New(folder As String)
        Me.folder = folder
        before.UnionWith(Directory.GetFiles(folder, "*.pdf"))
    End Sub

    Public Shared Function Start() As TestPrinter
        Return New TestPrinter(TestDatabase.RunStub(Path.Combine("printer", "start.sh"), "").Trim)
    End Function

    ''' <summary>The PDFs of the jobs printed since Start, oldest first, once the queue has none left (at least
    ''' count of them, waited for 30 seconds at most).</summary>
    Public Function Printed(Optional count As Integer = 1) As String()
        Dim pdfs As String() = Nothing
        WaitFor(Function()
                    pdfs = Directory.GetFiles(folder, "*.pdf").Where(Function(f) Not before.Contains(f)).OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray
                    Return pdfs.Length >= count AndAlso TestDatabase.Run("lpstat", "-o " & Name).Trim = ""
                End Function, 30)
        Assert.True(pdfs.Length >= count, pdfs.Length & " PDF(s) printed, " & count & " expected.")
        Return pdfs
    End Function

    Public Shared Function Pages(pdf As String) As Integer
        Return CInt(TestDatabase.Run("pdfinfo", """" & pdf & """").Split({vbLf}, StringSplitOptions.None).
                    Single(Function(l) l.StartsWith("Pages:")).Substring(6).Trim)
    End Function

    Public Shared Function Text(pdf As String) As String
        Return TestDatabase.Run("pdftotext", "-layout """ & pdf & """ -")
    End Function

End Class
