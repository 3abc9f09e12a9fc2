''' <summary>
''' Stand-in for Excel, which is a host program and is not rebuilt here. It holds only what clsExcel
''' calls. CreateObject("Excel.Application") makes Application through its ProgId, the cells set
''' on a sheet are kept in memory, and SaveAs writes them to a real .xls workbook through NPOI.
''' </summary>
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlWorkbookNormal
    End Enum

    Public Enum XlSaveAsAccessMode
        xlExclusive
    End Enum

    <ProgId("Excel.Application")>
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
        Private ReadOnly _Sheets As New List(Of Worksheet)

        ''' <summary>
        ''' Index starts at 1, as in Excel. A sheet is made the first time its index is asked for.
        ''' </summary>
        Public ReadOnly Property Worksheets(ByVal Index As Integer) As Worksheet
            Get
                While _Sheets.Count < Index
                    _Sheets.Add(New Worksheet)
                End While
                Return _Sheets(Index - 1)
            End Get
        End Property

        ''' <summary>
        ''' Writes every sheet to Filename as an .xls workbook. Only Filename is used; the other
        ''' arguments are taken as Excel takes them.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                          Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing,
                          Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlExclusive,
                          Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing,
                          Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing,
                          Optional ByVal Local As Object = Nothing)
            Dim Book As New HSSFWorkbook
            For Each Sheet In _Sheets
                Dim XlsSheet = Book.CreateSheet()
                For Each Cell In Sheet.Values
                    Dim XlsRow = If(XlsSheet.GetRow(Cell.Key.Item1 - 1), XlsSheet.CreateRow(Cell.Key.Item1 - 1))
                    XlsRow.CreateCell(Cell.Key.Item2 - 1).SetCellValue(Convert.ToString(Cell.Value))
                Next
                If Sheet.Columns.IsAutoFit Then
                    For Each Column In Sheet.Values.Keys.Select(Function(k) k.Item2).Distinct
                        XlsSheet.AutoSizeColumn(Column - 1)
                    Next
                End If
            Next
            Using Stream As New IO.FileStream(CStr(Filename), IO.FileMode.Create)
                Book.Write(Stream)
            End Using
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Public ReadOnly Property Columns As New Columns

        ''' <summary>
        ''' Row and column start at 1, as in Excel.
        ''' </summary>
        Public WriteOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Object
            Set(ByVal Value As Object)
                Values(Tuple.Create(Row, Column)) = Value
            End Set
        End Property
    End Class

    Public Class Columns
        Friend IsAutoFit As Boolean = False

        ''' <summary>
        ''' The widths are fitted when the workbook is saved, once all the cells are known.
        ''' </summary>
        Public Sub AutoFit()
            IsAutoFit = True
        End Sub
    End Class

End Namespace
