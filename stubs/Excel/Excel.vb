' Stand-in for Excel, a host program that cannot be had here. It holds only the members that
' Frm1MailLists.ExportToExcel calls, and SaveAs really writes the cells it was given, one row a
' line with tabs between the cells, to the file it names.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application"), ComVisible(True)>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property ActiveSheet As Object = New Worksheet

        Public Sub SaveAs(fileName As Object)
            Dim sheet As Worksheet = CType(ActiveSheet, Worksheet)
            Using writer As New StreamWriter(CStr(fileName))
                For row As Integer = 1 To sheet.Cells.LastRow
                    Dim values As New List(Of String)
                    For column As Integer = 1 To sheet.Cells.LastColumn
                        values.Add(sheet.Cells.Text(row, column))
                    Next
                    writer.WriteLine(String.Join(vbTab, values))
                Next
            End Using
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Cells As New Range
        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The cells of a sheet; Item(row, column) reads a cell and sets its value.
    ''' </summary>
    Public Class Range
        Private ReadOnly values As New Dictionary(Of String, Object)
        Public Property LastRow As Integer
        Public Property LastColumn As Integer
        Public Property Value As Object
        Public ReadOnly Property Font As New Font

        Default Public Property Item(row As Integer, column As Integer) As Object
            Get
                Dim cell As New Range
                cell.Value = Text(row, column)
                Return cell
            End Get
            Set(value As Object)
                values(row & "," & column) = value
                LastRow = Math.Max(LastRow, row)
                LastColumn = Math.Max(LastColumn, column)
            End Set
        End Property

        Public Function Text(row As Integer, column As Integer) As String
            Dim cellValue As Object = Nothing
            If values.TryGetValue(row & "," & column, cellValue) AndAlso cellValue IsNot Nothing Then Return cellValue.ToString()
            Return String.Empty
        End Function

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Boolean
    End Class

End Namespace
