' Ersatz für C1.Win.C1FlexGrid (ComponentOne FlexGrid), das hier nicht zu haben ist: ein einfaches
' Tabellen-Steuerelement mit nur den Membern, die das Programm aufruft. Es hält Zellen, zeichnet sie,
' speichert und lädt sie, druckt sie und schreibt sie als .xls (über NPOI).
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Util

Namespace Global.C1.Win.C1FlexGrid

    Public Enum FileFormatEnum
        Binary = 3
    End Enum

    <Flags()> Public Enum FileFlags
        None = 0
        AsDisplayed = 8
        SaveMergedRanges = 64
    End Enum

    <Flags()> Public Enum PrintGridFlags
        None = 0
        ShowPreviewDialog = 16
    End Enum

    Public Enum TextAlignEnum
        GeneralCenter
        RightCenter
    End Enum

    Public Enum AllowMergingEnum
        None
        Free
    End Enum

    Public Class CellStyle
        Public Property Font As Font
        Public Property Format As String = ""
        Public Property WordWrap As Boolean
        Public Property BackColor As Color = Color.Empty
    End Class

    Public Class CellStyleCollection
        Private ReadOnly _stile As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Normal As CellStyle
            Get
                Return Add("Normal")
            End Get
        End Property

        ' Ein schon vorhandener Stil wird zurückgegeben, so dass wiederholtes Rechnen nicht scheitert.
        Public Function Add(name As String) As CellStyle
            If Not _stile.ContainsKey(name) Then _stile(name) = New CellStyle()
            Return _stile(name)
        End Function

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Return _stile(name)
            End Get
        End Property
    End Class

    Public Class Row
        ' -1: Standardhöhe, 0: ausgeblendet
        Public Property Height As Integer = -1
        Public Property AllowMerging As Boolean
        Public Property UserData As Object
    End Class

    Public Class Column
        ' -1: Standardbreite
        Public Property Width As Integer = -1
        Public Property Format As String = ""
        Public Property TextAlign As TextAlignEnum
        Public Property UserData As Object
    End Class

    Public Class RowColCollection(Of T As New)
        Private ReadOnly _liste As New List(Of T)
        Public Property Fixed As Integer = 1
        Public Property DefaultSize As Integer

        Public Property Count As Integer
            Get
                Return _liste.Count
            End Get
            Set(value As Integer)
                While _liste.Count < value
                    _liste.Add(New T())
                End While
                If _liste.Count > value Then _liste.RemoveRange(value, _liste.Count - value)
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return _liste(index)
            End Get
        End Property
    End Class

    Public Class RowCollection
        Inherits RowColCollection(Of Row)
    End Class

    Public Class ColumnCollection
        Inherits RowColCollection(Of Column)
    End Class

    Public Class CellRange
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(grid As C1FlexGrid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _grid = grid : _r1 = r1 : _c1 = c1 : _r2 = r2 : _c2 = c2
        End Sub

        Public WriteOnly Property Style As CellStyle
            Set(value As CellStyle)
                Setzen(Sub(r, c) _grid.Zellstile(New Point(c, r)) = value)
            End Set
        End Property

        Public WriteOnly Property Data As Object
            Set(value As Object)
                Setzen(Sub(r, c) _grid(r, c) = value)
            End Set
        End Property

        Private Sub Setzen(aktion As Action(Of Integer, Integer))
            For r As Integer = _r1 To _r2
                For c As Integer = _c1 To _c2
                    aktion(r, c)
                Next
            Next
            _grid.Invalidate()
        End Sub
    End Class

    Public Class Druckeinstellungen
        Public ReadOnly Property PrintDocument As New PrintDocument()
        Private _vorschau As PrintPreviewDialog

        ' Erst beim Drucken angelegt: nur fgR und fgG werden gedruckt.
        Public ReadOnly Property PrintPreviewDialog As PrintPreviewDialog
            Get
                If _vorschau Is Nothing Then _vorschau = New PrintPreviewDialog()
                Return _vorschau
            End Get
        End Property
        Public Property HeaderFont As Font
    End Class

    ''' <summary>
    ''' Unlike C1FlexGrid, this control offers no cell editing, no keyboard navigation and no
    ''' selection by mouse; only Select changes the highlighted block.
    ''' </summary>
    Public Class C1FlexGrid
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const Kennung As String = "Tabelle/2"
        Private ReadOnly _zellen As New Dictionary(Of Point, Object)
        Friend ReadOnly Zellstile As New Dictionary(Of Point, CellStyle)
        Private _auswahl As Rectangle
        Private _kopf, _fuss As String
        Private _druckZeile As Integer

        Public ReadOnly Property Rows As New RowCollection()
        Public ReadOnly Property Cols As New ColumnCollection()
        Public ReadOnly Property Styles As New CellStyleCollection()
        Public ReadOnly Property PrintParameters As New Druckeinstellungen()
        Public Property AllowMerging As AllowMergingEnum

        Public Sub New()
            Rows.Count = 50
            Rows.DefaultSize = 17
            Cols.Count = 10
            Cols.DefaultSize = 75
            BackColor = SystemColors.Window
            AutoScroll = True
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            AddHandler PrintParameters.PrintDocument.BeginPrint, Sub() _druckZeile = 0
            AddHandler PrintParameters.PrintDocument.PrintPage, AddressOf Seite_Drucken
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' "Spalten,feste Spalten,?,?,?,Standardbreite,Columns:n{Style:"Format:""N2"";"}..."
        Public WriteOnly Property ColumnInfo As String
            Set(value As String)
                ' Only the column count, the fixed count, the default width and each column's
                ' Format are read; C1FlexGrid also restores widths, captions, alignment and other
                ' column settings from this string.
                Dim teile() As String = value.Split(","c)
                Cols.Count = CInt(teile(0))
                Cols.Fixed = CInt(teile(1))
                Cols.DefaultSize = CInt(teile(5))
                For Each m As Match In Regex.Matches(value, "(\d+)\{Style:""Format:""""([^""]*)""""")
                    Cols(CInt(m.Groups(1).Value)).Format = m.Groups(2).Value
                Next
            End Set
        End Property

        ' Einträge der Form Name{BackColor:Farbe;}
        Public WriteOnly Property StyleInfo As String
            Set(value As String)
                ' Only BackColor entries are taken; in C1FlexGrid the StyleInfo string also sets
                ' fonts, fore colors, alignment and the other style elements, which are ignored
                ' here.
                For Each m As Match In Regex.Matches(value, "(\w+)\{BackColor:(\w+);\}")
                    Styles.Add(m.Groups(1).Value).BackColor = Color.FromName(m.Groups(2).Value)
                Next
            End Set
        End Property

        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Prüfen(row, col)
                Dim wert As Object = Nothing
                _zellen.TryGetValue(New Point(col, row), wert)
                Return wert
            End Get
            Set(value As Object)
                Prüfen(row, col)
                _zellen(New Point(col, row)) = value
                Invalidate()
            End Set
        End Property

        Private Sub Prüfen(row As Integer, col As Integer)
            If row < 0 OrElse row >= Rows.Count OrElse col < 0 OrElse col >= Cols.Count Then
                Throw New ArgumentOutOfRangeException("row, col", "Zelle (" & row & ", " & col & ") liegt außerhalb der Tabelle.")
            End If
        End Sub

        Public Sub Clear()
            _zellen.Clear()
            Zellstile.Clear()
            Invalidate()
        End Sub

        Public Function GetCellRange(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As CellRange
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        Public Overloads Sub [Select](r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _auswahl = Rectangle.FromLTRB(c1, r1, c2 + 1, r2 + 1)
            Invalidate()
        End Sub

        '#################### Darstellung ####################

        Private Function Höhe(r As Integer) As Integer
            Return If(Rows(r).Height < 0, Rows.DefaultSize, Rows(r).Height)
        End Function

        Private Function Breite(c As Integer) As Integer
            Return If(Cols(c).Width < 0, Cols.DefaultSize, Cols(c).Width)
        End Function

        Private Function Summe(von As Integer, bis As Integer, maß As Func(Of Integer, Integer)) As Integer
            Dim s As Integer = 0
            For i As Integer = von To bis
                s += maß(i)
            Next
            Return s
        End Function

        Private Shared Function IstZahl(wert As Object) As Boolean
            Dim typ As TypeCode = Type.GetTypeCode(wert.GetType())
            Return typ >= TypeCode.SByte AndAlso typ <= TypeCode.Decimal
        End Function

        Private Function Zellstil(r As Integer, c As Integer) As CellStyle
            Dim stil As CellStyle = Nothing
            Zellstile.TryGetValue(New Point(c, r), stil)
            Return stil
        End Function

        ' Der angezeigte Text: Zahlen im Format des Zellstils, sonst der Spalte
        Private Function Anzeige(r As Integer, c As Integer) As String
            Dim wert As Object = Me(r, c)
            If wert Is Nothing Then Return ""
            Dim stil As CellStyle = Zellstil(r, c)
            Dim format As String = If(stil IsNot Nothing AndAlso stil.Format <> "", stil.Format, Cols(c).Format)
            If IstZahl(wert) AndAlso format <> "" Then Return CDbl(wert).ToString(format)
            Return wert.ToString()
        End Function

        ' Letzte Spalte der verbundenen Zellen ab c: gleiche Nachbarn in Zeilen, die das Verbinden erlauben
        Private Function Verbund(r As Integer, c As Integer, cMax As Integer) As Integer
            ' Merges only across columns within one row; in C1FlexGrid's Free mode, cells with
            ' equal content also merge vertically in columns that allow merging.
            Dim text As String = Anzeige(r, c)
            Dim bis As Integer = c
            If AllowMerging <> AllowMergingEnum.None AndAlso Rows(r).AllowMerging AndAlso text <> "" Then
                While bis < cMax AndAlso Anzeige(r, bis + 1) = text
                    bis += 1
                End While
            End If
            Return bis
        End Function

        ' Zeichnet den Zellblock mit der linken oberen Ecke im Ursprung von g.
        Private Sub Zeichnen(g As Graphics, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Dim y As Integer = 0
            For r As Integer = r1 To r2
                Dim h As Integer = Höhe(r)
                If h <= 0 Then Continue For
                Dim x As Integer = 0
                Dim c As Integer = c1
                While c <= c2
                    Dim bis As Integer = Verbund(r, c, c2)
                    Dim w As Integer = Summe(c, bis, AddressOf Breite)
                    If w > 0 Then Zelle_Zeichnen(g, r, c, New Rectangle(x, y, w, h))
                    x += w
                    c = bis + 1
                End While
                y += h
            Next
        End Sub

        Private Sub Zelle_Zeichnen(g As Graphics, r As Integer, c As Integer, rc As Rectangle)
            Dim stil As CellStyle = Zellstil(r, c)
            Dim fest As Boolean = r < Rows.Fixed OrElse c < Cols.Fixed
            Dim hinten As Color = Color.White
            If fest Then
                hinten = Styles.Add("Fixed").BackColor
                If hinten.IsEmpty Then hinten = SystemColors.Control
            ElseIf _auswahl.Contains(c, r) Then
                hinten = Color.LightSteelBlue
            End If
            Using pinsel As New SolidBrush(hinten)
                g.FillRectangle(pinsel, rc)
            End Using
            g.DrawLine(Pens.Silver, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            g.DrawLine(Pens.Silver, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)

            Dim wert As Object = Me(r, c)
            If wert Is Nothing Then Return
            Using sf As New StringFormat()
                sf.LineAlignment = StringAlignment.Center
                If Cols(c).TextAlign = TextAlignEnum.RightCenter OrElse IstZahl(wert) Then sf.Alignment = StringAlignment.Far
                ' WordWrap is read only from the Normal style, so a cell style's own WordWrap has
                ' no effect, unlike C1FlexGrid, which honours it for each cell.
                If Not Styles.Normal.WordWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                sf.Trimming = StringTrimming.EllipsisCharacter
                Dim schrift As Font = If(stil IsNot Nothing AndAlso stil.Font IsNot Nothing, stil.Font, Font)
                rc.Inflate(-2, 0)
                g.DrawString(Anzeige(r, c), schrift, Brushes.Black, rc, sf)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Everything, fixed rows and columns included, is shifted by the scroll position, so
            ' fixed rows and columns scroll out of view; C1FlexGrid keeps them in place while
            ' scrolling.
            Dim gesamt As New Size(Summe(0, Cols.Count - 1, AddressOf Breite), Summe(0, Rows.Count - 1, AddressOf Höhe))
            If AutoScrollMinSize <> gesamt Then AutoScrollMinSize = gesamt
            e.Graphics.Clear(BackColor)
            e.Graphics.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            Zeichnen(e.Graphics, 0, 0, Rows.Count - 1, Cols.Count - 1)
        End Sub

        Protected Overrides Sub OnScroll(se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub

        ' Bild des Zellblocks, wie er angezeigt wird
        Public Function CreateImage(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As Image
            Dim bild As New Bitmap(Math.Max(1, Summe(c1, c2, AddressOf Breite)), Math.Max(1, Summe(r1, r2, AddressOf Höhe)))
            Using g As Graphics = Graphics.FromImage(bild)
                g.Clear(Color.White)
                Zeichnen(g, r1, c1, r2, c2)
            End Using
            Return bild
        End Function

        '#################### Drucken ####################

        Public Sub PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String)
            Dim doc As PrintDocument = PrintParameters.PrintDocument
            doc.DocumentName = docName
            ' Header and footer are each drawn as one centred string; C1FlexGrid's PrintGrid
            ' splits them at tab characters into left, centre and right parts and replaces {0} and
            ' {1} with the page number and page count.
            _kopf = header
            _fuss = footer
            If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                PrintParameters.PrintPreviewDialog.Document = doc
                PrintParameters.PrintPreviewDialog.ShowDialog()
            Else
                doc.Print()
            End If
        End Sub

        ' Eine Seite: so viele Zeilen, wie in den Druckbereich passen; Kopfzeile darüber, Fußzeile darunter
        Private Sub Seite_Drucken(sender As Object, e As PrintPageEventArgs)
            Dim bereich As Rectangle = e.MarginBounds
            Using sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Far
                e.Graphics.DrawString(_kopf, If(PrintParameters.HeaderFont, Font), Brushes.Black, New RectangleF(bereich.Left, 0, bereich.Width, bereich.Top - 10), sf)
                sf.LineAlignment = StringAlignment.Near
                e.Graphics.DrawString(_fuss, Font, Brushes.Black, New RectangleF(bereich.Left, bereich.Bottom + 10, bereich.Width, e.PageBounds.Height - bereich.Bottom - 10), sf)
            End Using
            Dim bis As Integer = _druckZeile
            Dim belegt As Integer = 0
            While bis < Rows.Count AndAlso (belegt + Höhe(bis) <= bereich.Height OrElse bis = _druckZeile)
                belegt += Höhe(bis)
                bis += 1
            End While
            e.Graphics.TranslateTransform(bereich.Left, bereich.Top)
            Zeichnen(e.Graphics, _druckZeile, 0, bis - 1, Cols.Count - 1)
            _druckZeile = bis
            e.HasMorePages = _druckZeile < Rows.Count
        End Sub

        '#################### Dateien ####################

        ' Jede Zelle wird mit ihrem angezeigten Text gespeichert (FileFlags.AsDisplayed, das alle Aufrufer
        ' übergeben) und als String geladen; eine leere Zelle bleibt nach dem Laden Nothing.
        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            ' Only FileFormatEnum.Binary with AsDisplayed is accepted, and anything else throws
            ' NotSupportedException, while C1FlexGrid's SaveGrid and LoadGrid also handle comma-
            ' or tab-delimited text and Excel files.
            Dateiart_Prüfen(format, flags)
            Using w As New BinaryWriter(File.Create(fileName))
                w.Write(Kennung)
                w.Write(Rows.Count)
                w.Write(Cols.Count)
                Dim belegt As List(Of KeyValuePair(Of Point, Object)) = _zellen.Where(Function(z) z.Value IsNot Nothing AndAlso z.Key.Y < Rows.Count AndAlso z.Key.X < Cols.Count).ToList()
                w.Write(belegt.Count)
                For Each zelle As KeyValuePair(Of Point, Object) In belegt
                    w.Write(zelle.Key.Y)
                    w.Write(zelle.Key.X)
                    w.Write(Anzeige(zelle.Key.Y, zelle.Key.X))
                Next
            End Using
        End Sub

        Public Sub LoadGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            Dateiart_Prüfen(format, flags)
            Using r As New BinaryReader(File.OpenRead(fileName))
                If r.ReadString() <> Kennung Then Throw New InvalidDataException("Keine Tabellendatei: " & fileName)
                Clear()
                Rows.Count = r.ReadInt32()
                Cols.Count = r.ReadInt32()
                For n As Integer = 1 To r.ReadInt32()
                    Dim zeile As Integer = r.ReadInt32()
                    Dim spalte As Integer = r.ReadInt32()
                    Me(zeile, spalte) = r.ReadString()
                Next
            End Using
        End Sub

        Private Shared Sub Dateiart_Prüfen(format As FileFormatEnum, flags As FileFlags)
            If format <> FileFormatEnum.Binary OrElse (flags And FileFlags.AsDisplayed) = 0 Then Throw New NotSupportedException("Nicht unterstützte Dateiart: " & format & ", " & flags)
        End Sub

        ' Excel 97-2003 (.xls): ohne feste Zeilen und Spalten, Zahlen als Zahlen
        Public Sub SaveExcel(fileName As String, flags As FileFlags)
            Dim buch As New HSSFWorkbook()
            Dim blatt As NPOI.SS.UserModel.ISheet = buch.CreateSheet("Tabelle1")
            For r As Integer = Rows.Fixed To Rows.Count - 1
                Dim zeile As NPOI.SS.UserModel.IRow = blatt.CreateRow(r - Rows.Fixed)
                zeile.ZeroHeight = Höhe(r) = 0
                For c As Integer = Cols.Fixed To Cols.Count - 1
                    Dim wert As Object = Me(r, c)
                    If wert Is Nothing Then Continue For
                    Dim zelle As NPOI.SS.UserModel.ICell = zeile.CreateCell(c - Cols.Fixed)
                    If IstZahl(wert) Then zelle.SetCellValue(CDbl(wert)) Else zelle.SetCellValue(wert.ToString())
                    Dim bis As Integer = Verbund(r, c, Cols.Count - 1)
                    If bis > c AndAlso (flags And FileFlags.SaveMergedRanges) <> 0 Then
                        blatt.AddMergedRegion(New CellRangeAddress(r - Rows.Fixed, r - Rows.Fixed, c - Cols.Fixed, bis - Cols.Fixed))
                        c = bis
                    End If
                Next
            Next
            For c As Integer = Cols.Fixed To Cols.Count - 1
                blatt.SetColumnWidth(c - Cols.Fixed, Breite(c) * 256 \ 7)
            Next
            Using datei As FileStream = File.Create(fileName)
                buch.Write(datei)
            End Using
        End Sub
    End Class
End Namespace
