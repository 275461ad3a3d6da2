''' <summary>
''' Creates an ExcelHelp inside Using, so Excel is released before the last message prints.
''' </summary>
Module Program
    Sub Main()
        Using help As New VBprinter.ExcelHelp
            Console.WriteLine("Excel opened with a blank workbook.")
        End Using
        Console.WriteLine("Excel released.")
    End Sub
End Module
