' Stand-in for Excel, which this machine lacks. CreateObject("Excel.Application") finds the class
' below by its ProgId in the program's folder. It reads the workbook file with ExcelDataReader and
' hands cell values over as Excel does: text as String, numbers as Double, dates as Date, empty
' cells as Nothing. Rows and columns count from 1.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ExcelDataReader

<ProgId("Excel.Application")>
Public Class Application

    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks

    Public Function Open(ByVal filename As String) As Workbook
        Return New Workbook(filename)
    End Function
End Class

Public Class Workbook

    Private ReadOnly sheets As New Dictionary(Of String, Worksheet)(StringComparer.OrdinalIgnoreCase)

    Friend Sub New(ByVal filename As String)
        Using stream As FileStream = File.Open(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
              reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
            Do
                Dim rows As New List(Of Object())
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    For column As Integer = 0 To row.Length - 1
                        row(column) = reader.GetValue(column)
                    Next
                    rows.Add(row)
                End While
                sheets(reader.Name) = New Worksheet(rows)
            Loop While reader.NextResult()
        End Using
    End Sub

    Public ReadOnly Property Worksheets(ByVal name As String) As Worksheet
        Get
            Return sheets(name)
        End Get
    End Property

    Public Sub Close()
    End Sub
End Class

Public Class Worksheet

    Private ReadOnly rows As List(Of Object())

    Friend Sub New(ByVal rows As List(Of Object()))
        Me.rows = rows
    End Sub

    Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As Range
        Get
            If row > rows.Count OrElse column > rows(row - 1).Length Then
                Return New Range(Nothing)
            End If
            Return New Range(rows(row - 1)(column - 1))
        End Get
    End Property
End Class

Public Class Range

    Public ReadOnly Property Value As Object

    Friend Sub New(ByVal value As Object)
        Me.Value = value
    End Sub
End Class
