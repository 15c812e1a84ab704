' Stand-in for Excel's Application (Microsoft.Office.Interop.Excel): the members that RGM calls.
' Excel cannot run here; a workbook is "shown" by saving it as BookN.xlsx in the user's documents.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application

        Public ReadOnly Property Workbooks As New Workbooks()

        ''' <summary>
        ''' Setting True shows the open workbooks: each one that has no file yet is saved as BookN.xlsx
        ''' (the next free N) in the user's documents folder, and is saved again on every change.
        ''' </summary>
        Public WriteOnly Property Visible As Boolean
            Set(value As Boolean)
                If Not value Then Return
                Dim folder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                For Each book In Workbooks.Open
                    If book.Path Is Nothing Then
                        Dim n = 1
                        While IO.File.Exists(IO.Path.Combine(folder, "Book" & n & ".xlsx"))
                            n += 1
                        End While
                        book.Path = IO.Path.Combine(folder, "Book" & n & ".xlsx")
                        book.Book.SaveAs(book.Path)
                    End If
                Next
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveSheet.Cells
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return ActiveSheet.Columns
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return ActiveSheet.Rows
            End Get
        End Property

        ' The first sheet of the workbook added last, as in Excel after Workbooks.Add.
        Private ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Workbooks.Open(Workbooks.Open.Count - 1).Worksheets(1)
            End Get
        End Property

    End Class

    Public Class Workbooks

        Friend ReadOnly Open As New List(Of Workbook)

        ''' <summary>A new workbook with one empty sheet, named "Sheet1" as Excel names it.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book = New XLWorkbook()
            book.AddWorksheet("Sheet1")
            Dim result = New Workbook(book)
            Open.Add(result)
            Return result
        End Function

    End Class

End Namespace
