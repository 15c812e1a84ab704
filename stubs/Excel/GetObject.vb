' Stand-in for Microsoft.VisualBasic's GetObject(PathName), which needs COM: it opens the .xlsx
' file as a Workbook of this stand-in. Being a module of the global namespace, it is found before
' the GetObject that the Microsoft.VisualBasic import brings.
Namespace Global

    Public Module ExcelGetObject

        Public Function GetObject(PathName As String) As Object
            Return New Microsoft.Office.Interop.Excel.Workbook(New XLWorkbook(PathName))
        End Function

    End Module

End Namespace
