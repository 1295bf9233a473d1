Imports sanctuary

'Start, then state, city, zip code, area code, church name and the grid row
Public Class SearchTests

    <Fact>
    Public Sub StartListsStatesAndOpensStartPage()
        Using w As New Watcher("OK"), f As Form1 = Open()
            ' On load the state list holds 51 entries with none selected, so no city query has
            ' run.
            Assert.Equal(51, f.ListBox1.Items.Count)
            Assert.Equal("ALABAMA", Items(f.ListBox1)(0))
            Assert.Equal(-1, f.ListBox1.SelectedIndex)
            ' BrowserRecorder has recorded exactly one address, the start page opened on load.
            Assert.Equal({"http://www.norbetorllc.example/chapel/start.html"}, Navigated)
            Assert.Empty(w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub StateListsItsCities()
        Using w As New Watcher("OK"), f As Form1 = Open()
            ' Pick selects by the value IL, while Items reads each item's display text, so the
            ' cities come back as upper-case names.
            Pick(f.ListBox1, "IL")
            Assert.Equal({"CHICAGO", "SPRINGFIELD"}, Items(f.ListBox2))
            Assert.Empty(w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub CityFillsGridZipCodesAndAreaCodes()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            ' Springfield has three congregations; the licence limit shows the first by name.
            Assert.Equal({"Cornerstone Chapel"}, Grid(f, "church_name"))
            Assert.Equal({"62701", "62704"}, Items(f.ListBox3))
            Assert.Equal({"217"}, Items(f.ListBox4))
            Assert.Empty(w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub ZipCodeFillsGridAndChurchNames()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            ' Picking a zip code replaces the city's grid with that zip's congregations and lists
            ' their names in ListBox5.
            Pick(f.ListBox3, "62704")
            Assert.Equal({"Cornerstone Chapel"}, Grid(f, "church_name"))
            Assert.Equal({"Cornerstone Chapel"}, Items(f.ListBox5))
            ' St. Paul's zip is stored as ZIP+4; the list shows its first five characters
            Pick(f.ListBox3, "62701")
            ' The grid finds St. Paul's under 62701 even though its stored zip is longer.
            Assert.Equal({"St. Paul's Lutheran Church"}, Grid(f, "church_name"))
            Assert.Equal({"St. Paul's Lutheran Church"}, Items(f.ListBox5))
            Assert.Empty(w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub AreaCodeFillsGridAndChurchNames()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            ' With the one-row limit, the area code query shows Grace Baptist rather than the
            ' congregation the city query showed first.
            Pick(f.ListBox4, "217")
            Assert.Equal({"Grace Baptist Church"}, Grid(f, "church_name"))
            Assert.Equal({"Grace Baptist Church"}, Items(f.ListBox5))
            Assert.Empty(w.Seen)
        End Using
    End Sub

    'The name has an apostrophe, which the query must escape
    <Fact>
    Public Sub ChurchNameShowsThatCongregation()
        Using w As New Watcher("OK"), f As Form1 = Springfield()
            Pick(f.ListBox3, "62701")
            ' The grid can only show church_id 1 if the query matched a name containing an
            ' apostrophe.
            Pick(f.ListBox5, "St. Paul's Lutheran Church")
            Assert.Equal({"1"}, Grid(f, "church_id"))
            Assert.Empty(w.Seen)
        End Using
    End Sub

    'A click on empty space in a list, with nothing selected, changes nothing
    <Fact>
    Public Sub ClickWithNothingSelectedChangesNothing()
        Using w As New Watcher("OK"), f As Form1 = Open()
            ' Each click raises the list's handler with no item selected, and ListBox2 staying
            ' empty shows that no state query ran.
            For Each list As ListBox In {f.ListBox1, f.ListBox3, f.ListBox4, f.ListBox5}
                Click(list)
            Next
            Assert.Empty(f.ListBox2.Items)
            Pick(f.ListBox1, "IL")
            ' ListBox2 now holds cities but none is selected, so the click leaves the grid unbound
            ' and the zip list empty.
            Click(f.ListBox2)
            Assert.Null(f.DataGridView1.DataSource)
            Assert.Empty(f.ListBox3.Items)
            Assert.Empty(w.Seen)
        End Using
    End Sub

    'The grid row's website, else a search for its first phone, else its second, else the start page
    <Theory>
    <InlineData("62701", "http://stpauls.example/")>
    <InlineData("217", "http://www.google.com/search?q=2175550102")>
    <InlineData("62704", "http://www.google.com/search?q=3125550103")>
    <InlineData("78701", "http://www.norbetorllc.example/chapel/start.html")>
    Public Sub GridRowNavigates(ByVal search As String, ByVal address As String)
        Using w As New Watcher("OK"), f As Form1 = Open()
            ' 78701 is the only Texas case, and its row has no website and no phone, so it falls
            ' through to the start page.
            Dim state As String = If(search = "78701", "TX", "IL")
            Pick(f.ListBox1, state)
            Pick(f.ListBox2, If(state = "TX", "AUSTIN", "SPRINGFIELD"))
            ' 217 is an area code and goes to ListBox4; every other value is a zip code and goes
            ' to ListBox3.
            Pick(If(search = "217", f.ListBox4, f.ListBox3), search)
            ' Clearing removes the start page recorded on load, so only the address from the row
            ' click is compared.
            Navigated.Clear()
            ' The row click acts on the selected row, so row 0 is selected before the click.
            f.DataGridView1.Rows(0).Selected = True
            Click(f.DataGridView1)
            ' For 62704 Cornerstone's first phone is empty, as the empty field after its zip in
            ' the text export shows, so the search uses the second phone, 3125550103.
            Assert.Equal({address}, Navigated)
            Assert.Empty(w.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub GridClickWithNoRowSelectedShowsError114()
        Using w As New Watcher("OK"), f As Form1 = Open()
            Navigated.Clear()
            ' Without a city the grid has no rows, so no row is selected when it is clicked.
            Click(f.DataGridView1)
            ' Pending messages run here so that the Error 114 box is recorded before the checks.
            Application.DoEvents()
            Assert.Empty(Navigated)
            Assert.Contains(w.Seen, Function(s) s.StartsWith("Error 114|"))
        End Using
    End Sub

End Class
