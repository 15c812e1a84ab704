' Stand-in for Excel's Range and the parts of it that RGM calls (Microsoft.Office.Interop.Excel),
' on a range of a ClosedXML sheet.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlDirection
        xlUp = -4162
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    ''' <summary>What Item(n) and Count step through: cells, whole rows or whole columns.</summary>
    Friend Enum RangeKind
        Cells
        Rows
        Columns
    End Enum

    Public Class Range

        Friend ReadOnly Owner As Worksheet
        Friend ReadOnly Area As IXLRangeBase
        Private ReadOnly kind As RangeKind

        Friend Sub New(owner As Worksheet, area As IXLRangeBase, kind As RangeKind)
            Me.Owner = owner
            Me.Area = area
            Me.kind = kind
        End Sub

        ''' <summary>
        ''' Item(row, column) is one cell, counted from the range's first cell. On rows, Item(n) is
        ''' row n and Item("first:last") those rows. Setting it sets the cell's value.
        ''' </summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing AndAlso kind = RangeKind.Rows Then
                    Dim rows As String = If(TypeOf RowIndex Is String, CStr(RowIndex), RowIndex & ":" & RowIndex)
                    Return New Range(Owner, Owner.Sheet.Range(rows), RangeKind.Cells)
                End If
                Dim first = Area.FirstCell()
                Return New Range(Owner, first.CellBelow(CInt(RowIndex) - 1).CellRight(CInt(ColumnIndex) - 1).AsRange(), RangeKind.Cells)
            End Get
            Set(value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                If kind = RangeKind.Rows Then Return Area.RangeAddress.RowSpan
                If kind = RangeKind.Columns Then Return Area.RangeAddress.ColumnSpan
                Return Area.RangeAddress.RowSpan * Area.RangeAddress.ColumnSpan
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return Area.RangeAddress.FirstAddress.RowNumber
            End Get
        End Property

        ''' <summary>
        ''' Up from the first cell, as Ctrl+Up in Excel: to the top of a filled block, or else to the
        ''' next filled cell above, or to row 1.
        ''' </summary>
        Public Function [End](Direction As XlDirection) As Range
            Dim cell = Area.FirstCell()
            Dim column = cell.WorksheetColumn()
            Dim r = cell.Address.RowNumber
            If r > 1 AndAlso Not cell.IsEmpty() AndAlso Not column.Cell(r - 1).IsEmpty() Then
                While r > 1 AndAlso Not column.Cell(r - 1).IsEmpty()
                    r -= 1
                End While
            ElseIf r > 1 Then
                Dim lastUsed = column.LastCellUsed()
                r = If(lastUsed Is Nothing, 1, Math.Min(r - 1, lastUsed.Address.RowNumber))
                While r > 1 AndAlso column.Cell(r).IsEmpty()
                    r -= 1
                End While
            End If
            Return New Range(Owner, column.Cell(r).AsRange(), RangeKind.Cells)
        End Function

        ''' <summary>The first cell's value: Nothing, a String, a Double, a Boolean or a Date.</summary>
        Public Property Value As Object
            Get
                Dim v = Area.FirstCell().Value
                Select Case v.Type
                    Case XLDataType.Blank : Return Nothing
                    Case XLDataType.Number : Return v.GetNumber()
                    Case XLDataType.Boolean : Return v.GetBoolean()
                    Case XLDataType.DateTime : Return v.GetDateTime()
                    Case Else : Return v.ToString()
                End Select
            End Get
            Set(value As Object)
                Area.Value = XLCellValue.FromObject(value)
                Owner.Book.Changed()
            End Set
        End Property

        Public ReadOnly Property Font As New Font(Me)

        Public ReadOnly Property Interior As New Interior(Me)

        Public WriteOnly Property HorizontalAlignment As XlHAlign
            Set(value As XlHAlign)
                If value = XlHAlign.xlHAlignCenter Then Area.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                Owner.Book.Changed()
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Dim address = Area.RangeAddress
                Return New Range(Owner, Owner.Sheet.Range(1, address.FirstAddress.ColumnNumber, XLHelper.MaxRowNumber, address.LastAddress.ColumnNumber), RangeKind.Columns)
            End Get
        End Property

        ''' <summary>Fits the width of each used column of the range to its contents.</summary>
        Public Function AutoFit() As Object
            Dim address = Area.RangeAddress
            Owner.Sheet.ColumnsUsed(Function(c) c.ColumnNumber() >= address.FirstAddress.ColumnNumber AndAlso c.ColumnNumber() <= address.LastAddress.ColumnNumber).AdjustToContents()
            Owner.Book.Changed()
            Return True
        End Function

        Public Function [Select]() As Object
            Area.Select()
            Return True
        End Function

    End Class

    Public Class Font

        Private ReadOnly owner As Range

        Friend Sub New(owner As Range)
            Me.owner = owner
        End Sub

        Public WriteOnly Property Bold As Boolean
            Set(value As Boolean)
                owner.Area.Style.Font.Bold = value
                owner.Owner.Book.Changed()
            End Set
        End Property

        Public WriteOnly Property Size As Double
            Set(value As Double)
                owner.Area.Style.Font.FontSize = value
                owner.Owner.Book.Changed()
            End Set
        End Property

        ''' <summary>Excel's style names, such as "Bold" or "Bold Italic".</summary>
        Public WriteOnly Property FontStyle As String
            Set(value As String)
                owner.Area.Style.Font.Bold = value.Contains("Bold")
                owner.Area.Style.Font.Italic = value.Contains("Italic")
                owner.Owner.Book.Changed()
            End Set
        End Property

    End Class

    Public Class Interior

        Private ReadOnly owner As Range

        Friend Sub New(owner As Range)
            Me.owner = owner
        End Sub

        Public WriteOnly Property Color As System.Drawing.Color
            Set(value As System.Drawing.Color)
                owner.Area.Style.Fill.BackgroundColor = XLColor.FromColor(value)
                owner.Owner.Book.Changed()
            End Set
        End Property

    End Class

End Namespace
