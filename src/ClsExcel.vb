' Writes a list of register records into a new Excel workbook through COM automation and saves it
' to the given path: header names go in row 1, then each record fills one row of twelve columns
' from row 2 down. ExportToExcel holds the Excel application, workbook and sheet in locals for the
' whole call. It hands each of them to ReleaseObject, both after a successful save and in the
' failure path. The outcome is shown to the user in a message box rather than returned or thrown.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Reflection
Imports System.Threading
Imports System.Windows

Public Class clsExcel
    Public Sub ExportToExcel(ByVal OutputFilePath As String, ByVal Records As List(Of NorleTixRegister))
        Dim oXL As Excel.Application = Nothing
        Dim oWB As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        ' Captured before the Try so the Finally block can put it back whatever step fails.
        Dim OldCulture As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Dim record As Integer = 0

            ' Switched to en-US before any Excel call, and restored when the export ends.
            Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")


            ' Late-bound creation starts a separate Excel instance, which stays hidden because
            ' Visible is never set.
            oXL = CType(CreateObject("Excel.Application"), Excel.Application)
            oWB = oXL.Workbooks.Add


            ' The Worksheets collection is 1-based, so index 1 is the first sheet of the new
            ' workbook.
            oSheet = CType(oWB.Worksheets(1), Worksheet)


            ' The header order must match the column numbers used for each record below.
            oSheet.Cells(1, 1) = "Emirates"
            oSheet.Cells(1, 2) = "Area"
            oSheet.Cells(1, 3) = "Building"
            oSheet.Cells(1, 4) = "Floor"
            oSheet.Cells(1, 5) = "OfficeNumber"
            oSheet.Cells(1, 6) = "AssetNo"
            oSheet.Cells(1, 7) = "BookType"
            oSheet.Cells(1, 8) = "MajorCategory"
            oSheet.Cells(1, 9) = "MinorCategory"
            oSheet.Cells(1, 10) = "Description"
            oSheet.Cells(1, 11) = "SerialNumber"
            oSheet.Cells(1, 12) = "TagNumber"

            ' Row 1 now holds the header, and each record increments first, so three records fill
            ' rows 2, 3 and 4.
            record += 1

            ' An empty list leaves a file with only the header row.
            For Each item As NorleTixRegister In Records

                record += 1
                oSheet.Cells(record, 1) = item.Emirates
                oSheet.Cells(record, 2) = item.Area
                oSheet.Cells(record, 3) = item.Building
                oSheet.Cells(record, 4) = item.Floor
                oSheet.Cells(record, 5) = item.OfficeNumber
                oSheet.Cells(record, 6) = item.AssetNo
                oSheet.Cells(record, 7) = item.BookType
                oSheet.Cells(record, 8) = item.MajorCategory
                oSheet.Cells(record, 9) = item.MinorCategory
                oSheet.Cells(record, 10) = item.Description

                oSheet.Cells(record, 11) = item.SerialNumber
                oSheet.Cells(record, 12) = item.TagNumber

            Next

            ' Runs after every row is written, so the longest value in each column sets its width.
            oSheet.Columns.AutoFit()

            ' Missing.Value leaves each optional argument at its default.
            oWB.SaveAs(OutputFilePath, XlFileFormat.xlWorkbookNormal, Missing.Value,
            Missing.Value, Missing.Value, Missing.Value,
            XlSaveAsAccessMode.xlExclusive, Missing.Value,
            Missing.Value, Missing.Value, Missing.Value, Missing.Value)

            'clean up stuffs
            ReleaseObject(oSheet)
            ' The workbook is already saved, so False closes it without a save prompt.
            oWB.Close(False)
            ReleaseObject(oWB)
            oXL.Quit()
            ReleaseObject(oXL)
            ' Collecting frees any leftover runtime wrappers, so the Excel process can exit.
            GC.Collect()

            MessageBox.Show("Export done successfully!")

        Catch ex As System.Exception
            ' No exception escapes; the caller only sees this message. Excel is closed here too,
            ' so a failed export leaves no hidden Excel running. The failure may have come from
            ' closing it already, so errors here are ignored, as in ReleaseObject.
            Try
                If oWB IsNot Nothing Then oWB.Close(False)
                If oXL IsNot Nothing Then oXL.Quit()
            Catch
            End Try
            ' Any object never created is still Nothing here. ReleaseComObject throws on it, and
            ' ReleaseObject swallows that.
            ReleaseObject(oSheet)
            ReleaseObject(oWB)
            ReleaseObject(oXL)
            MessageBox.Show(ex.Message, "Warning", MessageBoxButton.OK)
        Finally
            Thread.CurrentThread.CurrentCulture = OldCulture
        End Try

    End Sub

    Private Sub ReleaseObject(ByVal o As Object)
        Try
            ' ReleaseComObject returns the remaining reference count, so the loop repeats until
            ' the wrapper holds none.
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

End Class
