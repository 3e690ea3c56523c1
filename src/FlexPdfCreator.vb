Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
''' <summary>
''' Splits a grid into cell-block images, one PDF page each, with the same header and footer on
''' every page.
''' </summary>
Public Class FlexPdfCreator
    Dim Headline As String
    Dim Fuß_Zeile As String
    Public Sub New(ByVal flex As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Überschrift As String, ByVal Fuß_Text As String)
        Dim startRow As Integer
        Dim startCol As Integer
        Dim endRow As Integer
        Dim endCol As Integer
        Headline = Überschrift
        Fuß_Zeile = Fuß_Text

        ' Boilerplate initializations
        _zoom = 1.0F

        _images = New ArrayList()

        ' for simplicity sake we assume that we only work with fixed row height and there are no or just a few merged cell.
        ' This makes the code considerably simpler than e.g. using flex.NextVisibleCell()

        ' Locate cell blocks: rows and cols with UserData "*" mark the border of a block
        startCol = flex.Cols.Fixed
        endCol = flex.Cols.Fixed
        For c As Integer = flex.Cols.Fixed To flex.Cols.Count - 1
            ' find right border of block, if last col assume block ends with last col
            If c = flex.Cols.Count - 1 OrElse flex.Cols(c).UserData IsNot Nothing AndAlso flex.Cols(c).UserData.ToString() = "*" Then
                endCol = c
                ' vertical jump to next block: find height of block
                startRow = flex.Rows.Fixed
                endRow = flex.Rows.Fixed
                ' Row blocks are collected inside each column block, so pages run down a column
                ' block before moving across.
                For r As Integer = flex.Rows.Fixed To flex.Rows.Count - 1
                    ' find lower border of block, if last row assume block ends with last row
                    If r = flex.Rows.Count - 1 OrElse flex.Rows(r).UserData IsNot Nothing AndAlso flex.Rows(r).UserData.ToString() = "*" Then
                        endRow = r
                        ' add image of flex cell block bounded by start and end row/col
                        _images.Add(flex.CreateImage(startRow, startCol, endRow, endCol))
                        ' calculate next start row
                        startRow = r + 1
                    End If
                Next r
                ' calculate next start col
                startCol = c + 1
            End If

        Next c

    End Sub

    ' Save the images as pages of a C1PdfDocument
    Public Sub Save(ByVal art As Integer)
        Dim existDatei As Boolean
        Dim versuch As Integer = 0
        Dim dateiname As String = Excel_Speicherort
        Try
            Dim pdf As C1PdfDocument = New C1PdfDocument()
            If art = 0 Then pdf.Landscape = False Else pdf.Landscape = True

            ' The first image goes on the document's initial page; DrawPageImage adds a page only
            ' for later ones.
            For page As Integer = 0 To _images.Count - 1
                DrawPageImage(pdf, page)
            Next
            Do
                Try
                    existDatei = False
                    ' If saving or opening fails, both are retried under Excel_Speicherort plus
                    ' "_1", "_2" and so on; after "_10" the error goes to the Catch below.
                    pdf.Save(dateiname & ".pdf")
                    Process.Start(dateiname & ".pdf")
                Catch ex As Exception When versuch < 10
                    existDatei = True
                    versuch = versuch + 1
                    dateiname = Excel_Speicherort & "_" & versuch
                End Try
            Loop While existDatei = True
        Catch
            MsgBox("Es ist bereits eine Datei mit gleichem Namen geöffnet !")
        End Try
    End Sub

    ' render a page image into the pdf document
    ' Note: for the first page this function also computes the zoom to fit the images into the page
    Private Sub DrawPageImage(ByVal pdf As C1PdfDocument, ByVal index As Integer)
        ' page margin and header font
        Dim margin As RectangleF = pdf.PageRectangle
        ' Leaves 72 points, one inch, on every side.
        margin.Inflate(-72, -72)
        Dim Kopf As Font = New Font("Arial", 12)
        Dim Fuß As Font = New Font("Arial", 8)
        ' Report Text with fixed width and height, text will work with word wrap

        Dim linha_Kopf As RectangleF = New RectangleF(70, 10, 500, 30) '  Bounding rectangle for long string
        Dim linha_Fuß As Rectangle = New Rectangle(70, 750, 500, 20) '  Bounding rectangle for long string

        Dim sf As New StringFormat()
        ' horizontal and vertical alignement of the string in Reportline reactangle
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' setup the zoom parameter

        '#####################################################################################################
        '#####################################################################################################
        '#####################################################################################################


        If index = 0 Then
            ' find overall size of pdf print
            Dim bounds As SizeF
            ' Zoom is fitted once, to the largest width and the largest height over all blocks,
            ' and then kept for every page.
            For Each bild As Image In _images
                bounds.Height = Math.Max(bounds.Height, bild.Height)
                bounds.Width = Math.Max(bounds.Width, bild.Width)
            Next

            ' we only zoom down, if the page is smaller than the region to paint 
            Dim pagerect As SizeF = margin.Size
            _zoom = 1
            Dim txL = pagerect.Width / bounds.Width
            Dim txH = pagerect.Height / bounds.Height
            ' Only scales down: for 468 points of width and a 936-pixel-wide block whose height
            ' fits, zoom is 0.5; blocks that fit stay at 1.
            If txL < 1 OrElse txH < 1 Then
                ' use smallest level as default
                _zoom = Math.Min(txL, txH)
            End If
        End If

        '#####################################################################################################
        '#####################################################################################################
        '#####################################################################################################


        pdf.DrawString(Headline, Kopf, System.Drawing.Brushes.Black, linha_Kopf, sf)
        pdf.DrawString(Fuß_Zeile, Fuß, System.Drawing.Brushes.Black, linha_Fuß, sf)
        ' Draw the border
        If Headline = "" Then pdf.DrawRectangle(Pens.White, linha_Kopf) Else pdf.DrawRectangle(Pens.Black, linha_Kopf)
        If Fuß_Zeile = "" Then pdf.DrawRectangle(Pens.White, linha_Fuß) Else pdf.DrawRectangle(Pens.Black, linha_Fuß)
        ' print the currently requested snapshot, and fit it into margin
        Dim rcImage As RectangleF = margin
        Dim img As Image = _images(index)
        ' The image keeps the margin's top-left corner; only its size is scaled.
        rcImage.Width = img.Width * _zoom
        rcImage.Height = img.Height * _zoom
        ' start new pdf page for all additional snapshot of the flexgrid.

        If index > 0 Then
            ' The header and footer drawn above still went to the previous page; these calls
            ' repeat them on the new one.
            pdf.NewPage()
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            pdf.DrawString(Headline, Kopf, System.Drawing.Brushes.Black, linha_Kopf, sf)
            pdf.DrawString(Fuß_Zeile, Fuß, System.Drawing.Brushes.Black, linha_Fuß, sf)
            ' Draw the border
            If Headline = "" Then pdf.DrawRectangle(Pens.White, linha_Kopf) Else pdf.DrawRectangle(Pens.Black, linha_Kopf)
            If Fuß_Zeile = "" Then pdf.DrawRectangle(Pens.White, linha_Fuß) Else pdf.DrawRectangle(Pens.Black, linha_Fuß)

        End If

        ' draw the screenshot from the flexgrid into the pdf
        pdf.DrawImage(img, rcImage)
        Kopf.Dispose()
        Fuß.Dispose()
        sf.Dispose()
    End Sub


    ' Captured screen shots of the flexgrid as Flexgrid cell range images
    Dim _images As ArrayList
    Dim _zoom As Single
End Class
