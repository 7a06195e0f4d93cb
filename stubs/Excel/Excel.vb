' Plain stand-in for the Excel interop assembly (Excel is a host program, not to be had here).
' Only the members that SaveFileEXCEL (src/ModLA.SaveFiles.vb) calls: cells are kept in memory and
' SaveAs writes them as text, one row a line, a tab between cells.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Interface Application
        Property Cells(ByVal row As Integer, ByVal col As Integer) As Object
        ReadOnly Property Workbooks As Workbooks
        Property Visible As Boolean
    End Interface

    <ProgId("Excel.Application")>
    Public Class ApplicationClass
        Implements Application

        Private ReadOnly myWorkbooks As New Workbooks

        ''' <summary>
        ''' Here Cells gets and sets the stored value itself. In Excel interop, Application.Cells
        ''' gives a Range of the active sheet, and the value is read or written through that Range.
        ''' </summary>
        Public Property Cells(ByVal row As Integer, ByVal col As Integer) As Object Implements Application.Cells
            Get
                Return myWorkbooks.Active.ActiveSheet.Cell(row, col)
            End Get
            Set(ByVal value As Object)
                myWorkbooks.Active.ActiveSheet.Cell(row, col) = value
            End Set
        End Property

        Public ReadOnly Property Workbooks As Workbooks Implements Application.Workbooks
            Get
                Return myWorkbooks
            End Get
        End Property

        Public Property Visible As Boolean Implements Application.Visible
    End Class

    Public Class Workbooks
        Friend Active As Workbook

        Public Function Add() As Workbook
            Active = New Workbook
            Return Active
        End Function

        ' Reads a file written by SaveAs back into a new workbook.
        Public Function Open(ByVal fn As String) As Workbook
            Add()
            Dim lines() As String = File.ReadAllLines(fn)
            For r As Integer = 0 To lines.Length - 1
                Dim cells() As String = lines(r).Split(ControlChars.Tab)
                For c As Integer = 0 To cells.Length - 1
                    Active.ActiveSheet.Cell(r + 1, c + 1) = cells(c)
                Next
            Next
            Return Active
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly ActiveSheet As New Worksheet

        Public Sub SaveAs(ByVal fn As String)
            Using sw As New StreamWriter(fn)
                For r As Integer = 1 To ActiveSheet.MaxRow
                    Dim cells(ActiveSheet.MaxCol - 1) As String
                    For c As Integer = 1 To ActiveSheet.MaxCol
                        cells(c - 1) = Convert.ToString(ActiveSheet.Cell(r, c))
                    Next
                    sw.WriteLine(String.Join(ControlChars.Tab, cells))
                Next
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly myCells As New Dictionary(Of Long, Object)
        Friend MaxRow As Integer
        Friend MaxCol As Integer
        Public ReadOnly Columns As New Range

        Friend Property Cell(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Dim value As Object = Nothing
                myCells.TryGetValue(CLng(row) << 16 Or col, value)
                Return value
            End Get
            Set(ByVal value As Object)
                myCells(CLng(row) << 16 Or col) = value
                MaxRow = Math.Max(MaxRow, row)
                MaxCol = Math.Max(MaxCol, col)
            End Set
        End Property
    End Class

    Public Class Range
        ''' <summary>
        ''' AutoFit does nothing in this stub, whereas Excel resizes the columns to fit their
        ''' contents.
        ''' </summary>
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
