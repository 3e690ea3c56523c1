Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Module ExcelExport1
    Public Sub Excel_Export(ByRef fg As C1FlexGrid, ByVal Speicherort As String, ByVal Querformat As Boolean)
        Dim Versuche As Integer = 0
        Dim version As Boolean

        Dim MyBook As New C1XLBook()
        Dim sheet As XLSheet
        Dim Eigenschaften As XLPrintSettings
        ' Save the C1FlexGrid contents and load them into an XLSheet

        fg.Rows.Fixed = 0
        '##################### harmlosere Version ####################

        Do
            Try
                version = False
                ' Any failure retries under Excel_Speicherort plus "_1", "_2" and so on, so the
                ' retry names do not come from the passed Speicherort. After "_10" the error goes
                ' to the caller.
                fg.SaveExcel(Speicherort & ".xls", FileFlags.SaveMergedRanges)
            Catch When Versuche < 10
                version = True
                Versuche = Versuche + 1
                Speicherort = Excel_Speicherort & "_" & Versuche
            End Try

        Loop While version = True

        MyBook.Load(Speicherort & ".xls")
        sheet = MyBook.Sheets(0)
        ' Keeps the first row in view when scrolling.
        sheet.Rows.Frozen = 1
        Eigenschaften = sheet.PrintSettings

        If Querformat = True Then Eigenschaften.Landscape = True Else Eigenschaften.Landscape = False

        Eigenschaften.MarginTop = 1
        Eigenschaften.MarginBottom = 1.2
        Eigenschaften.Header = Kopfzeile
        Eigenschaften.Footer = Fußzeile
        Eigenschaften.MarginHeader = 0.3
        Eigenschaften.MarginFooter = 0.3
        ' save the workbook
        MyBook.Save(Speicherort & ".xls")
        Process.Start(Speicherort & ".xls")
        ' Always goes back to one fixed row, whatever the count was before the export.
        fg.Rows.Fixed = 1
    End Sub
End Module
