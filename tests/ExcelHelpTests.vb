''' <summary>
''' Reads ExcelHelp's non-public instance fields by name through reflection to check its state. A
''' new helper must hold a hidden Excel whose workbook's active sheet is the stored sheet. Dispose
''' must set all three fields to Nothing, and a second Dispose must not throw.
''' </summary>
Public Class ExcelHelpTests
    Private Function Field(help As ExcelHelp, name As String) As Object
        Return GetType(ExcelHelp).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(help)
    End Function

    <Fact>
    Public Sub NewOpensHiddenExcelWithBlankBook()
        Dim help As New ExcelHelp
        Assert.False(Field(help, "myexcel").Visible)
        Assert.Same(Field(help, "mybook").ActiveSheet, Field(help, "mysheet"))
    End Sub

    <Fact>
    Public Sub DisposeClearsFieldsOnce()
        Dim help As New ExcelHelp
        help.Dispose()
        For Each name As String In {"myexcel", "mybook", "mysheet"}
            Assert.Null(Field(help, name))
        Next
        help.Dispose()
    End Sub
End Class
