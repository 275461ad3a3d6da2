' Starts a hidden Excel instance with one new workbook and keeps that workbook's active sheet, so
' the caller never sees a window. Dispose releases the three COM references and clears the fields.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.ComponentModel

<EditorBrowsable(EditorBrowsableState.Never)> _
Public Class ExcelHelp
    Implements IDisposable
    Dim myexcel As Excel.Application
    Dim mybook As Excel.Workbook
    Dim mysheet As Excel.Worksheet

    Public Sub New()
        myexcel = New Excel.Application
        myexcel.Visible = False
        mybook = myexcel.Workbooks.Add()
        ' A workbook just added has its own sheet active, so this is the workbook's default sheet.
        mysheet = mybook.ActiveSheet
    End Sub

#Region "IDisposable Support"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Releases run child-first: sheet, then book, then application. Any exception is
            ' swallowed, so Dispose does not throw from here.
            Try
                System.Runtime.InteropServices.Marshal.ReleaseComObject(mysheet)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(mybook)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(myexcel)
            Catch ex As Exception
            End Try
            mysheet = Nothing
            mybook = Nothing
            myexcel = Nothing
        End If
        ' Once set, any later Dispose call skips the release block.
        Me.disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
