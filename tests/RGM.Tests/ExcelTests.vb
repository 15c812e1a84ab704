Imports ClosedXML.Excel

Public Class ExcelTests

    <Fact>
    Public Sub Import_of_an_xlsx_file_reads_column_A_after_its_header()
        Dim file = Path.Combine(Path.GetTempPath(), "rgm-import.xlsx")
        Using book As New XLWorkbook()
            ' The sheet holds a header in A1, then two texts and the number 42, so the import must
            ' skip row 1 and turn a numeric cell into text.
            Dim sheet = book.AddWorksheet("Names")
            sheet.Cell(1, 1).Value = "Name"
            sheet.Cell(2, 1).Value = "Anna"
            sheet.Cell(3, 1).Value = "Bo"
            sheet.Cell(4, 1).Value = 42
            book.SaveAs(file)
        End Using
        Program.Run(Sub()
                        Dim main = Program.Forms.Import_form
                        ' The list starts as the single entry "Old", so getting exactly the three
                        ' file values shows the import replaces the list rather than appending to
                        ' it.
                        Program.Fill("Old")
                        Program.Answer(Program.Choose(file, "Open"))
                        main.menu_if.PerformClick()
                        ' The number 42 is expected back as the text "42", and the header "Name"
                        ' must not appear.
                        Assert.Equal({"Anna", "Bo", "42"}, main.dg1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)))
                        ' The count label counts only the three data rows.
                        Assert.EndsWith(": 3", main.l_c.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Export_to_Excel_writes_the_groups_into_a_shown_workbook()
        Program.Run(Sub()
                        ' Five names with count_teaam set to 1; the grid built from them is
                        ' expected to hold three rows.
                        Program.Fill("Anna", "Bo", "Cato", "Dag", "Eva")
                        RGM.Gmem.count_teaam = 1
                        Program.Forms.Import_form.menu_grg.PerformClick()
                    End Sub)
        Using book = ExportToExcel()
            Dim sheet = book.Worksheet("Sheet1")
            Program.Run(Sub()
                            Dim grid = Program.Forms.Export_form.dg2
                            Assert.Equal(3, grid.RowCount)
                            ' Grid row r goes to sheet row r+2, with "Group r+1" in column A, and
                            ' grid cell (c, r) to column c+2, so row 1 and column A hold the
                            ' labels; an empty grid cell must come out as an empty sheet cell.
                            For r = 0 To grid.RowCount - 1
                                Assert.Equal("Group " & (r + 1), sheet.Cell(r + 2, 1).GetString())
                                For c = 0 To grid.ColumnCount - 1
                                    Assert.Equal(If(CStr(grid.Item(c, r).Value), ""), sheet.Cell(r + 2, c + 2).GetString())
                                Next
                            Next
                        End Sub)
            ' Row 1 holds the column names in bold, and C1 is the second grid column.
            Assert.Equal("Member 2", sheet.Cell(1, 3).GetString())
            Assert.True(sheet.Cell(1, 3).Style.Font.Bold)
        End Using
        ' menu_grm turns the layout around, so A2 labels the first member row and C1 names the
        ' second group column.
        Program.Run(Sub() Program.Forms.Import_form.menu_grm.PerformClick())
        Using book = ExportToExcel()
            Assert.Equal("Member 1", book.Worksheet("Sheet1").Cell(2, 1).GetString())
            Assert.Equal("Group 2", book.Worksheet("Sheet1").Cell(1, 3).GetString())
        End Using
    End Sub

    ''' <summary>Export to Excel from the export window; returns the workbook it showed, read back.</summary>
    Private Function ExportToExcel() As XLWorkbook
        ' The export is found by comparing the Book*.xlsx files in the documents folder before and
        ' after, because a shown workbook is saved there under the next free BookN name.
        Dim documents = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim before = Directory.GetFiles(documents, "Book*.xlsx")
        Program.Run(Sub()
                        Program.Answer(Program.Click("OK"))
                        Program.Forms.Export_form.cmenu_e_et_excel.PerformClick()
                    End Sub)
        ' Single throws unless exactly one new file appeared, so an export that writes nothing or
        ' writes twice fails the test.
        Dim written = Directory.GetFiles(documents, "Book*.xlsx").Except(before).Single()
        Dim book = New XLWorkbook(written)
        ' The file is deleted once loaded, so exported books don't pile up in the documents
        ' folder.
        File.Delete(written)
        Return book
    End Function

End Class
