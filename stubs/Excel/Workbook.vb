' Stand-in for Excel's Workbook (Microsoft.Office.Interop.Excel), held by a ClosedXML workbook.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Workbook

        Friend ReadOnly Book As XLWorkbook
        ''' <summary>The file a shown workbook was saved to; Nothing until then.</summary>
        Friend Path As String

        Friend Sub New(book As XLWorkbook)
            Me.Book = book
        End Sub

        ''' <summary>A sheet by its 1-based position or by its name.</summary>
        Public ReadOnly Property Worksheets(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Return New Worksheet(Me, Book.Worksheet(CStr(Index)))
                End If
                Return New Worksheet(Me, Book.Worksheet(CInt(Index)))
            End Get
        End Property

        Public ReadOnly Property Sheets(Index As Object) As Worksheet
            Get
                Return Worksheets(Index)
            End Get
        End Property

        ''' <summary>A shown workbook follows its changes, as Excel's window would.</summary>
        Friend Sub Changed()
            If Path IsNot Nothing Then Book.Save()
        End Sub

        Public Sub Close()
            Book.Dispose()
        End Sub

    End Class

End Namespace
