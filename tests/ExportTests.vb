Imports System.IO
Imports sanctuary

'The grid of Springfield, IL, written below the save dialog and read back
Public Class ExportTests

    ''' <summary>
    ''' Each test of the class uses the same temp path, and xUnit builds a new instance for each
    ''' test, so the constructor clears the file before every one.
    ''' </summary>
    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), "chapel-export-test")

    Public Sub New()
        ' File.Delete raises no error when the file is absent, so the first run needs no check.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ExcelWritesHeadersAndRows()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            ' Passing the path straight to send_to_excel skips the save dialog; the sheet is saved
            ' as tab-separated lines.
            Run(f, "send_to_excel", file)
            Dim lines() As String = IO.File.ReadAllLines(file)
            ' Only the first 21 characters are compared: church_id (9), one tab (1) and
            ' church_name (11).
            Assert.Equal("church_id" & vbTab & "church_name", lines(0).Substring(0, 21))
            ' The file's second line is the first data row; Take(2) checks only its id and name.
            Assert.Equal({"3", "Cornerstone Chapel"}, lines(1).Split(ControlChars.Tab).Take(2))
            ' Watcher presses OK on the completion message and records it as title|text.
            Assert.Contains("Data Transfer|Data transfer completed successfully.", w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub TextWritesEachValueWithAComma()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            Run(f, "send_to_Text", file)
            ' The address holds a comma, so it is quoted
            Assert.Equal("3,Cornerstone Chapel,Nondenominational,""300 Elm St, Suite 2"",Springfield,IL,62704,,3125550103,,,", IO.File.ReadAllLines(file)(0))
        End Using
    End Sub

    <Fact>
    Public Sub HtmlWritesTheTable()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            f.ExportHTML(f.DataGridView1.DataSource, file)
            Dim html As String = IO.File.ReadAllText(file)
            ' The header cell's closing tag is lower case while data cells use upper case on both
            ' tags, and each assert matches its own form exactly.
            Assert.Contains("<TD>church_name</td>", html)
            Assert.Contains("<TD>Cornerstone Chapel</TD>", html)
        End Using
    End Sub

    <Fact>
    Public Sub XmlWritesTheTableWithItsSchema()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            f.ExportXML(f.DataGridView1.DataSource, file)
            Dim table As New DataTable
            ' The read only gives rows and columns back if the export wrote the table's schema
            ' with them.
            table.ReadXml(file)
            Assert.Equal("Cornerstone Chapel", table.Rows(0)("church_name"))
            Assert.DoesNotContain(w.Seen, Function(s) s.StartsWith("Error 121"))
        End Using
    End Sub

    'With no city the buttons do nothing; with an empty grid EXCEL and TEXT refuse
    <Fact>
    Public Sub NoCityOrEmptyGrid()
        ' Open alone picks no city, so the grid has no data source.
        Using w As New Watcher("OK"), f As Form1 = Open()
            For Each b As Button In {f.Button1, f.Button2, f.Button3, f.Button4}
                b.PerformClick()
            Next
            ' DoEvents runs pending messages so any window a button opened would be recorded
            ' first.
            Application.DoEvents()
            Assert.Empty(w.Seen)
            ' Called directly with the path, the Excel export answers Error 119 and the text
            ' export Error 120.
            Run(f, "send_to_excel", file)
            Run(f, "send_to_Text", file)
            Assert.Contains("Error|Error 119: Invalid number of records selected for transfer.", w.Seen)
            Assert.Contains("Error|Error 120: Invalid number of records selected for transfer.", w.Seen)
            ' The constructor removed the file, so its absence shows that neither export wrote it.
            Assert.False(IO.File.Exists(file))
        End Using
    End Sub

End Class
