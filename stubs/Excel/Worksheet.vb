' Stand-in for Excel's Worksheet (Microsoft.Office.Interop.Excel), on a ClosedXML sheet.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Worksheet

        Friend ReadOnly Book As Workbook
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(book As Workbook, sheet As IXLWorksheet)
            Me.Book = book
            Me.Sheet = sheet
        End Sub

        ''' <summary>
        ''' Only marks the tab active; unlike Excel, Application.Cells here still uses the last
        ''' workbook's first sheet.
        ''' </summary>
        Public Sub Activate()
            Sheet.SetTabActive()
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return Whole(RangeKind.Cells)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Whole(RangeKind.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Whole(RangeKind.Columns)
            End Get
        End Property

        Private Function Whole(kind As RangeKind) As Range
            Return New Range(Me, Sheet.Range(1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber), kind)
        End Function

    End Class

End Namespace
