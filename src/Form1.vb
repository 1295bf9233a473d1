' Lets the user narrow records of the `clist` table by state, then city, then five-digit zip or
' three-digit area code, showing matches in a grid and in a list of church names. Each list click
' builds a query, runs it through dbase.retriveDataToDataGrid and binds the returned DataTable to
' the grid or to the next list in the chain. Whatever the grid holds can be written to XLS through
' Excel interop, or to CSV, HTML or XML, each after a save dialog, and the saved file is then
' opened. The shared `restrict` field, set once during load by check_activation, is appended to
' every church-name and grid query and caps each at one row when the machine is not registered.
Imports System.IO
Imports System.Xml
Imports Microsoft
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Public Class Form1
    ''' <summary>
    ''' SQL tail placed after ORDER BY: " LIMIT 1" when unregistered, empty when registered. If
    ''' check_activation fails before assigning it, it stays Nothing, and VB string concatenation
    ''' treats that as an empty string.
    ''' </summary>
    Dim restrict As String = Nothing

    'Escape a value for use inside a quoted SQL string
    Private Function sql_escape(ByVal v As String) As String
        ' Nothing passes through unchanged, so callers get Nothing back rather than an exception.
        If v Is Nothing Then Return v
        ' Backslashes are doubled and single quotes doubled, so O'Brien\x becomes O''Brien\\x and
        ' the value cannot end the surrounding quoted literal.
        Return v.Replace("\", "\\").Replace("'", "''")
    End Function

    'Fill in state list 
    Private Sub fillin_states()
        Dim dt_states As New DataTable
        ' Any failure in the query or the binding is caught here, and the list keeps whatever it
        ' showed before.
        Try
            'Get the data from the database query
            dt_states = dbase.retriveDataToDataGrid("select `st`, UPPER(`state`) as `state_name` from `states` ORDER BY `state`")
            ' The state code `st` becomes SelectedValue, which the later city and grid queries
            ' read from ListBox1, while the upper-cased name is what the user sees.
            With ListBox1
                .DisplayMember = "state_name"
                .ValueMember = "st"
                .DataSource = dt_states
                ' Clears the first row that binding selects automatically, so no state counts as
                ' chosen until the user clicks one.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MessageBox.Show("Error 102: An error occured while States data was being pulled. Please try again later.", "Error 102", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Fill in cities list 
    Private Sub fillin_cities(ByVal s As String)
        Dim dt_cities As New DataTable
        ' The state filter is taken from ListBox1's current selection. DISTINCT over the
        ' upper-cased city means spellings that differ only in case appear once.
        Try
            'Get the data from the database query
            dt_cities = dbase.retriveDataToDataGrid("select DISTINCT UPPER(`church_city`) as `city` from `clist` where `church_state`='" + sql_escape(ListBox1.SelectedValue.ToString) + "'  ORDER BY `church_city`")
            With Me.ListBox2
                .DisplayMember = "city"
                .ValueMember = "city"
                .DataSource = dt_cities
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MessageBox.Show("Error 103: An error occured while Cities data was being pulled. Please try again later.", "Error 103", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Fill in zpicodes list 
    Private Sub fillin_zipcodes(ByVal c As String, ByVal s As String)
        Dim dt_zips As New DataTable
        ' Note the parameter order is city first, then state, unlike fillin_areacodes. Taking the
        ' first five characters with DISTINCT folds a zip with a plus-four suffix and its plain
        ' form into one entry.
        Try
            'Get the data from the database query
            dt_zips = dbase.retriveDataToDataGrid("select DISTINCT SUBSTRING(`church_zip`,1,5) AS `zip_code` from `clist` where `church_state`='" + sql_escape(s) + "' AND `church_city`='" + sql_escape(c) + "' ORDER BY `church_zip`")
            With Me.ListBox3
                .DisplayMember = "zip_code"
                .ValueMember = "zip_code"
                .DataSource = dt_zips
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MessageBox.Show("Error 104: An error occured while Zipcodes data was being pulled. Please try again later.", "Error 104", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Fill in areacodes list based on state and city selection
    Private Sub fillin_areacodes(ByVal s As String, ByVal c As String)
        Dim dt_areacodes As New DataTable
        ' Only phones of at least 10 characters contribute, and their first three characters
        ' become the area code. A shorter number such as a bare seven-digit local number is left
        ' out.
        Try
            'Get the data from the database query
            dt_areacodes = dbase.retriveDataToDataGrid("select DISTINCT SUBSTRING(`church_phone1`,1,3) as `areacode` from `clist` where `church_state`='" + sql_escape(s) + "' AND `church_city`='" + sql_escape(c) + "' AND LENGTH(`church_phone1`)>= 10  ORDER BY `church_phone1`")
            With Me.ListBox4
                .DisplayMember = "areacode"
                .ValueMember = "areacode"
                .DataSource = dt_areacodes
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MessageBox.Show("Error 105: An error occured while Area codes data was being pulled. Please try again later.", "Error 105", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Fill in church names list
    Private Sub fillin_churchnames(ByVal s As String, ByVal c As String, ByVal z As String)
        Dim dt_names As New DataTable
        ' Because `restrict` follows the ORDER BY, LIMIT 1 keeps only the alphabetically first
        ' name.
        Try
            'Get the data from the database query
            dt_names = dbase.retriveDataToDataGrid("select `church_name`  from `clist` where `church_state`='" + sql_escape(s) + "' AND `church_city`='" + sql_escape(c) + "' AND SUBSTRING(`church_zip`,1,5)='" + sql_escape(z) + "' ORDER BY `church_name`" + restrict)
            With ListBox5
                .DisplayMember = "church_name"
                .ValueMember = "church_name"
                .DataSource = dt_names
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MessageBox.Show("Error 106: An error occured while Church names was being pulled. Please try again later.", "Error 106", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    'Fill in church names for a given area code
    Private Sub fillin_churchnames_area(ByVal arc As String)
        Dim dt_names As New DataTable
        ' Filters on area code alone, so the names can come from any state or city that shares the
        ' area code, not only from the city that produced the area-code list.
        Try
            'Get the data from the database query
            dt_names = dbase.retriveDataToDataGrid("select `church_name`  from `clist` where SUBSTRING(`church_phone1`,1,3)='" + sql_escape(arc) + "' ORDER BY `church_name`" + restrict)
            With ListBox5
                .DisplayMember = "church_name"
                .ValueMember = "church_name"
                .DataSource = dt_names
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MessageBox.Show("Error 107: An error occured while Church names was being pulled. Please try again later.", "Error 107", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Asks for confirmation before exiting
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Yes lets the close go ahead, and any other answer cancels it. This also runs when the
        ' Exit menu item calls Me.Close.
        If Windows.Forms.MessageBox.Show("Are you sure you want to exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    'load time
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' check_activation runs first so that `restrict` is set before any list click builds a
        ' query. The browser then shows the start page.
        check_activation()
        Call fillin_states()
        WebBrowser1.Navigate("http://www.norbetorllc.example/chapel/start.html")

    End Sub

    'Prepare presentation
    Private Sub format_view()
        Dim r As DataGridViewColumn
        Try
            ' AllCells sizes each column to its widest cell, header included.
            For Each r In DataGridView1.Columns
                r.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("Error 108: An error occured while a data presntation was being prepared. Please try again later.", "Error 108", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    'grid view to present data
    Private Sub fill_grid_data(ByVal q As String)
        Dim dt_data As New DataTable
        ' The wait cursor is set before the query and reset after the Try block, so it returns to
        ' normal whether the query succeeds or fails. Errors raised in format_view are handled
        ' there, not here.
        Cursor.Current = Cursors.WaitCursor
        Try
            'Get the data from the database query
            dt_data = dbase.retriveDataToDataGrid(q)
            DataGridView1.DataSource = dt_data
            Call format_view()
        Catch ex As Exception
            MessageBox.Show("Error 109: An error occured while data being presented. Please try again.", "Error 109", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    'click on a state
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Try
            ' Click also fires on empty space in the list, so the selection is checked first.
            ' Choosing a state refills only the city list; the zip, area-code and name lists and
            ' the grid keep their earlier contents.
            If ListBox1.SelectedIndex >= 0 Then
                Call fillin_cities(ListBox1.SelectedValue.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 100: An error occured while data being fetched from the server. Please try again.", "Error 100", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'click on a city
    Private Sub ListBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Click
        Try
            If ListBox2.SelectedIndex >= 0 Then
                ' Shows every record for the chosen state and city, then rebuilds the zip list
                ' (city passed first) and the area-code list (state passed first) from that same
                ' pair.
                Call fill_grid_data("select * from `clist` where `church_state`='" + sql_escape(ListBox1.SelectedValue.ToString) + "' and `church_city`='" + sql_escape(ListBox2.SelectedValue.ToString) + "'  order by `church_name` " + restrict)
                Call fillin_zipcodes(ListBox2.SelectedValue.ToString, ListBox1.SelectedValue.ToString)
                Call fillin_areacodes(ListBox1.SelectedValue.ToString, ListBox2.SelectedValue.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 110: An error occured while a data presentation was being prepared. Please try again.", "Error 110", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'click on a zip
    Private Sub ListBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Click
        Try
            ' The grid query and the name list need state, city and zip together, so all three
            ' selections must exist.
            If ListBox1.SelectedIndex >= 0 AndAlso ListBox2.SelectedIndex >= 0 AndAlso ListBox3.SelectedIndex >= 0 Then
                Call fill_grid_data("select * from `clist` where `church_state`='" + sql_escape(ListBox1.SelectedValue.ToString) + "' and `church_city`='" + sql_escape(ListBox2.SelectedValue.ToString) + "' and SUBSTRING(`church_zip`,1,5)='" + sql_escape(ListBox3.SelectedValue.ToString) + "' order by `church_name` " + restrict)
                Call fillin_churchnames(ListBox1.SelectedValue.ToString, ListBox2.SelectedValue.ToString, ListBox3.SelectedValue.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 111: An error occured while a data presentation was being prepared. Please try again.", "Error 111", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'click on area code
    Private Sub ListBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox4.Click
        Try
            If ListBox4.SelectedIndex >= 0 Then
                ' The area-code grid ignores state and city, matching fillin_churchnames_area.
                Call fill_grid_data("select *  from `clist` where SUBSTRING(`church_phone1`,1,3)='" + sql_escape(ListBox4.SelectedValue.ToString) + "' order by `church_name` " + restrict)
                Call fillin_churchnames_area(ListBox4.SelectedValue.ToString)
            End If

        Catch ex As Exception
            MessageBox.Show("Error 112: An error occured while a data presentation was being prepared. Please try again.", "Error 112", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Click on a church name
    Private Sub ListBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.Click
        Try
            ' A name alone need not identify one record, so it is paired with the selected zip or
            ' area code.
            If ListBox5.SelectedIndex >= 0 AndAlso ListBox3.SelectedIndex >= 0 Then
                Call fill_grid_data("select *  from `clist` where `church_name`='" + sql_escape(ListBox5.SelectedValue.ToString) + "' and SUBSTRING(`church_zip`,1,5)='" + sql_escape(ListBox3.SelectedValue.ToString) + "'" + restrict)
            End If
            ' Both branches can run. When a zip and an area code are both selected, this second
            ' query replaces the zip-based result in the grid.
            If ListBox5.SelectedIndex >= 0 AndAlso ListBox4.SelectedIndex >= 0 Then
                Call fill_grid_data("select *  from `clist` where `church_name`='" + sql_escape(ListBox5.SelectedValue.ToString) + "' and SUBSTRING(`church_phone1`,1,3)='" + sql_escape(ListBox4.SelectedValue.ToString) + "'" + restrict)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 113: An error occured while a data presentation was being prepared. Please try again.", "Error 113", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Click on data grid
    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        Dim church_website As String = Nothing
        Dim ph1 As String = Nothing
        Dim ph2 As String = Nothing
        Try
            ' Uses the first selected row. With no row selected, SelectedRows(0) throws and the
            ' catch shows Error 114. Indexes 10, 7 and 8 are fixed positions in the `select *`
            ' column order, so reordering table columns changes what is read.
            church_website = DataGridView1.SelectedRows(0).Cells(10).Value.ToString
            ph1 = DataGridView1.SelectedRows(0).Cells(7).Value.ToString
            ph2 = DataGridView1.SelectedRows(0).Cells(8).Value.ToString

            ' A non-empty website is opened directly. Otherwise a web search runs on the first
            ' phone if it has at least 10 characters, then on the second, and otherwise the start
            ' page is shown. For example, an empty site, a 3-character ph1 and a 10-character ph2
            ' searches ph2.
            If Not church_website Is Nothing And church_website <> "" Then
                WebBrowser1.Navigate(church_website)

            End If

            If church_website Is Nothing Or church_website = "" Then
                If ph1.Length >= 10 Then
                    WebBrowser1.Navigate("http://www.google.com/search?q=" + ph1)
                ElseIf ph2.Length >= 10 Then
                    WebBrowser1.Navigate("http://www.google.com/search?q=" + ph2)
                Else
                    WebBrowser1.Navigate("http://www.norbetorllc.example/chapel/start.html")
                End If
            End If


        Catch ex As Exception
            MessageBox.Show("Error 114: An error occured while a data search was being prepared. Please try again.", "Error 114", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Get the filename and location
    Private Sub get_name_excel(ByVal fname As String)
        Try
            ' The suggested file name is the selected city. send_to_excel has no handler of its
            ' own, so any exception raised while building or saving the workbook also lands in
            ' this catch and is reported as Error 115.
            Dim svDialog As New SaveFileDialog
            svDialog.OverwritePrompt = True
            svDialog.FileName = fname
            svDialog.Filter = "XLS (*.xls)|*.xls;"
            If svDialog.ShowDialog() = DialogResult.OK Then
                Call send_to_excel(svDialog.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 115: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    'Get the filename and location for TEXT data
    Private Sub get_name_text(ByVal fname As String)
        Try
            ' send_to_Text handles its own write errors. The row-count check and the dialog are
            ' the main things that reach this catch.
            Dim svDialog As New SaveFileDialog
            svDialog.OverwritePrompt = True
            svDialog.FileName = fname
            svDialog.Filter = "CSV (*.csv)|*.csv;"
            If svDialog.ShowDialog() = DialogResult.OK Then
                Call send_to_Text(svDialog.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 116: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    'Get the filename and location for HTML
    Private Sub get_name_html(ByVal fname As String)
        Try
            Dim svDialog As New SaveFileDialog
            svDialog.OverwritePrompt = True
            svDialog.FileName = fname
            svDialog.Filter = "HTML (*.html)|*.html;"
            If svDialog.ShowDialog() = DialogResult.OK Then
                ' DataSource is passed as the DataTable parameter. If the grid was never filled it
                ' is Nothing, ExportHTML fails on it, and the catch below reports Error 117.
                Call Me.ExportHTML(DataGridView1.DataSource, svDialog.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 117: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    'Get the filename and location for XML
    Private Sub get_name_xml(ByVal fname As String)
        Try
            Dim svDialog As New SaveFileDialog
            svDialog.OverwritePrompt = True
            svDialog.FileName = fname
            svDialog.Filter = "XML (*.xml)|*.xml;"
            If svDialog.ShowDialog() = DialogResult.OK Then
                ' ExportXML catches its own errors and reports Error 121, so this handler mostly
                ' sees dialog failures.
                Call Me.ExportXML(DataGridView1.DataSource, svDialog.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Error 118: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    'Open Excel. Saving as XLS format
    Private Sub send_to_excel(ByVal saved_filename As String)
        ' Refuses an empty grid and any grid above 65000 rows before Excel is started.
        If DataGridView1.Columns.Count = 0 Or DataGridView1.Rows.Count = 0 Or DataGridView1.Rows.Count > 65000 Then
            MessageBox.Show("Error 119: Invalid number of records selected for transfer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Copies the grid into a new table whose columns are named by header text. Columns added
        ' by name alone are of type String, so values are stored as text. Two headers with the
        ' same text would make Columns.Add throw.
        Dim ds As New DataSet
        Dim new_row As DataRow
        ds.Tables.Add()
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            ds.Tables(0).Columns.Add(Me.DataGridView1.Columns(i).HeaderText)
        Next
        For j As Integer = 0 To DataGridView1.RowCount - 1
            new_row = ds.Tables(0).NewRow
            For k As Integer = 0 To DataGridView1.Columns.Count - 1
                new_row(k) = DataGridView1.Rows(j).Cells(k).Value
            Next
            ds.Tables(0).Rows.Add(new_row)
        Next


        'Open Excel
        Dim xlApp As Excel.ApplicationClass
        xlApp = New Excel.ApplicationClass
        Dim wb As Excel.Workbook
        Dim ws As Excel.Worksheet
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim colIndex As Integer
        Dim RowIndex As Integer

        wb = xlApp.Workbooks.Add
        ws = wb.ActiveSheet
        With ds.Tables(0)

            ' Row 1 holds the column names, so data row N is written to sheet row N+1. For
            ' example, the first data row has RowIndex 1 and lands in row 2.
            colIndex = 0
            RowIndex = 0

            ' Fill in first row with names of columns 
            For Each dc In .Columns
                colIndex = colIndex + 1
                xlApp.Cells(1, colIndex) = dc.ColumnName
            Next

            ' loop thru each value in the dataset 
            For Each dr In .Rows
                RowIndex = RowIndex + 1
                colIndex = 0
                For Each dc In .Columns
                    colIndex = colIndex + 1
                    ' fill a cell in the spreadsheet with a value from the dataset 
                    xlApp.Cells(RowIndex + 1, colIndex) = dr(dc.ColumnName)
                Next

            Next
            ws.Columns.AutoFit()

            ' Attempt to open the file for writing, to see if location is free
            Try
                ' Any error from this probe is ignored. The existing file is then deleted, so
                ' SaveAs never finds a file already at the chosen path.
                File.OpenWrite(saved_filename).Close()
            Catch ex As Exception
            End Try

            ' if file already exists then delete it
            If File.Exists(saved_filename) Then File.Delete(saved_filename)

            ' save the file
            wb.SaveAs(saved_filename)
            MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After saving, the file is reopened in the same Excel instance before that instance
            ' is made visible to the user.
            xlApp.Workbooks.Open(saved_filename)
            ' show Excel to the user
            xlApp.Visible = True
        End With
    End Sub

    'click on excel button
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Export is offered only after a city is chosen, because the city supplies the suggested
        ' file name. Buttons 2, 3 and 4 use the same check.
        If ListBox2.SelectedIndex >= 0 Then
            get_name_excel(ListBox2.SelectedValue.ToString)
        End If
    End Sub

    'Send data to text file comma separated
    Private Sub send_to_Text(ByVal fn As String)
        ' Same row-count limits as the Excel export.
        If DataGridView1.Columns.Count = 0 Or DataGridView1.Rows.Count = 0 Or DataGridView1.Rows.Count > 65000 Then
            MessageBox.Show("Error 120: Invalid number of records selected for transfer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim row_text As String = Nothing
        Dim row_num As Integer
        Dim col_num As Integer

        Try

            ' File number 1 is fixed, and it is closed on both the success path and the error
            ' path.
            FileOpen(1, fn, OpenMode.Output)

            For row_num = 0 To DataGridView1.RowCount - 1
                For col_num = 0 To DataGridView1.Columns.Count - 1
                    ' Every value is followed by a comma, so each line ends with one. For example,
                    ' values A and B give "A,B,". A value with a comma, a quote or a line break is
                    ' quoted, and its quotes doubled, so it stays one field.
                    Dim cell_text As String = DataGridView1.Rows(row_num).Cells(col_num).Value & ""
                    If cell_text.IndexOfAny(("," & ControlChars.Quote & vbCrLf).ToCharArray) >= 0 Then cell_text = ControlChars.Quote & cell_text.Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote) & ControlChars.Quote
                    row_text &= cell_text & ","
                Next
                ' PrintLine adds the line ending, and row_text is then cleared for the next row.
                ' Only data rows are written; column headers are not.
                PrintLine(1, row_text)
                row_text = ""
            Next
            FileClose(1)
            MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The finished file is opened with whatever program the system associates with its
            ' extension.
            Call run_program(fn)
        Catch ex As Exception
            FileClose(1)
            MessageBox.Show("Error 123: An error occured while a data was being transfered. Please try again.", "Error 123", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    'Run program
    Private Sub run_program(ByVal what_to_run As String)

        Try

            ' Only Win32Exception is handled here, for example when no program is associated with
            ' the file. Other exceptions go back to the caller. Beep in Finally sounds on both
            ' success and failure.
            Process.Start(what_to_run)


        Catch Excep As System.ComponentModel.Win32Exception

            MsgBox("Sorry! I cannot run this program.", MsgBoxStyle.Exclamation, "Error")

        Finally

            Beep()

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    'click on text
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListBox2.SelectedIndex >= 0 Then
            get_name_text(ListBox2.SelectedValue.ToString)
        End If
    End Sub

    'send data to HTML file
    Public Sub ExportHTML(ByVal Table As DataTable, ByVal Location As String)
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim col As DataColumn

        ' StreamWriter replaces any existing file and writes UTF-8 by default, matching the meta
        ' charset. The first row holds the column names as cells; every later row holds one
        ' record's values in column order, with DBNull written as empty text.
        Using sw As New StreamWriter(Location)
            sw.WriteLine("<HTML>")
            sw.WriteLine(" <HEAD>")
            sw.WriteLine("  <meta http-equiv='Content-Type' content='text/html; charset=utf-8'>")
            sw.WriteLine(" </HEAD>")
            sw.WriteLine(" <BODY>")
            sw.WriteLine("<TABLE border='0' cellpadding='2' cellspacing='3' >")
            sw.WriteLine(" <TR>")

            For Each dc In Table.Columns
                sw.WriteLine("  <TD>" + dc.ColumnName + "</td>")
            Next
            sw.WriteLine(" </TR>")

            For Each dr In Table.Rows
                sw.WriteLine(" <TR>")

                For Each col In Table.Columns
                    sw.WriteLine("  <TD>" + dr(col).ToString + "</TD>")
                Next
                sw.WriteLine(" </TR>")
            Next

            sw.WriteLine("</TABLE>")
            sw.WriteLine(" </BODY>")
            sw.WriteLine("</HTML>")
        End Using

        ' Runs only after Using has closed the file. Errors while writing are not caught here and
        ' go to the caller's handler.
        MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Call run_program(Location)

    End Sub

    'click on html
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Exceptions that escape get_name_html's own handler are dropped silently here.
        Try
            If ListBox2.SelectedIndex >= 0 Then
                get_name_html(ListBox2.SelectedValue.ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub

    'transfer data to XML file
    Public Sub ExportXML(ByVal Table As DataTable, ByVal Location As String)
        Try
            ' WriteSchema puts the table's schema inline ahead of the rows, so the file records
            ' column types as well as values.
            Using writer As New XmlTextWriter(Location, System.Text.Encoding.UTF8)
                writer.WriteStartDocument()
                Table.WriteXml(writer, XmlWriteMode.WriteSchema)
                writer.WriteEndDocument()
                writer.Close()
            End Using


            MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call run_program(Location)


        Catch ex As Exception
            MessageBox.Show("Error 121: An error occured while a data was being transfered. Please try again.", "Error 121", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Starts XML export of the grid, using the same city-selected check as the other export
    ''' buttons.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListBox2.SelectedIndex >= 0 Then
            get_name_xml(ListBox2.SelectedValue.ToString)
        End If
    End Sub

    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click
        MessageBox.Show("Norbetor, LLC." + vbCrLf + vbCrLf + "Phone:(555)010-0100" + vbCrLf + "Email: info@norbetorllc.example", "Contact Us", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing goes through Form1_FormClosing, so the exit confirmation still appears.
        Me.Close()

    End Sub

    Private Sub AboutCHAPELToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutCHAPELToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub check_activation()
        Dim mAC As String = Nothing

        Try
            ' The machine key is the processor id followed by the disk serial, reversed by
            ' StringFunctions.Reverse, then checked by registration.check_registered. Unregistered
            ' shows the activation menu and picture and limits queries to one row; registered
            ' hides both and lifts the limit. Any exception is swallowed, leaving `restrict` and
            ' the controls as they were.
            mAC = StringFunctions.Reverse(clsComputerInfo.GetProcessorId() & clsComputerInfo.GetHDSerial())
            If registration.check_registered(mAC) = False Then

                HelpToolStripMenuItem.Enabled = True
                PictureBox1.Visible = True
                restrict = " LIMIT 1"
            Else
                HelpToolStripMenuItem.Enabled = False
                PictureBox1.Visible = False
                restrict = ""
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        'Check if not activated
        Dim mAC As String
        ' Builds a key from the processor id and disk serial and opens the activate dialog only
        ' when registration.check_registered rejects it. `restrict` is not recalculated here; in
        ' this form check_activation is called only from Form1_Load.
        mAC = clsComputerInfo.GetProcessorId() & clsComputerInfo.GetHDSerial

        If registration.check_registered(mAC) = False Then
            Dim activate_window As New activate
            activate_window.ShowDialog()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'Check if not activated
        Dim mAC As String
        ' Same check and dialog as the Help menu item, reached by clicking the picture that is
        ' shown while unregistered.
        mAC = clsComputerInfo.GetProcessorId() & clsComputerInfo.GetHDSerial

        If registration.check_registered(mAC) = False Then
            Dim activate_window As New activate
            activate_window.ShowDialog()
        End If
    End Sub

End Class
