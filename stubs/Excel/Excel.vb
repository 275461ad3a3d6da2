' Stands in for Microsoft Excel, which has no COM here: only what ExcelHelp calls.
' The root namespace, Microsoft.Office.Interop.Excel, holds these classes.
Public Class Application
    ' Shown until told otherwise.
    Public Property Visible As Boolean = True
    Public ReadOnly Property Workbooks As New Workbooks
End Class

Public Class Workbooks
    Public Function Add() As Workbook
        Return New Workbook
    End Function
End Class

Public Class Workbook
    Public ReadOnly Property ActiveSheet As Object = New Worksheet
End Class

Public Class Worksheet
End Class
