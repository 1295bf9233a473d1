' Stand-in for Microsoft Excel's interop assembly (Microsoft.Office.Interop.Excel). Excel can't
' run here and no registry serves its interop assembly, so this holds only the members that
' Form1.send_to_excel calls. A sheet is saved as plain text: a line a row, its cells
' tab-separated, so that an export can be read back.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Class ApplicationClass
        Public ReadOnly Workbooks As New Workbooks
        Public Visible As Boolean

        'Cells of the active workbook's active sheet, 1-based
        Public WriteOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Set(ByVal value As Object)
                Workbooks.Active.ActiveSheet.Cells(row, column) = value
            End Set
        End Property
    End Class

    Public Class Workbooks
        Friend Active As Workbook

        Public Function Add() As Workbook
            Active = New Workbook
            Return Active
        End Function

        Public Function Open(ByVal filename As String) As Workbook
            Add()
            Dim row As Integer = 0
            For Each line As String In File.ReadAllLines(filename)
                row += 1
                Dim values() As String = line.Split(ControlChars.Tab)
                For column As Integer = 1 To values.Length
                    Active.ActiveSheet.Cells(row, column) = values(column - 1)
                Next
            Next
            Return Active
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly ActiveSheet As New Worksheet

        Public Sub SaveAs(ByVal filename As String)
            File.WriteAllLines(filename, ActiveSheet.Rows.Select(Function(r) String.Join(ControlChars.Tab, r)))
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Columns As New Columns
        Friend ReadOnly Rows As New List(Of List(Of Object))

        Public WriteOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Set(ByVal value As Object)
                While Rows.Count < row
                    Rows.Add(New List(Of Object))
                End While
                While Rows(row - 1).Count < column
                    Rows(row - 1).Add(Nothing)
                End While
                Rows(row - 1)(column - 1) = value
            End Set
        End Property
    End Class

    Public Class Columns
        'Column widths have no meaning in a text sheet
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
