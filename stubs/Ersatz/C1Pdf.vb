' Ersatz für C1.C1Pdf (ComponentOne Pdf), das hier nicht zu haben ist: zeichnet Text, Rahmen und
' Bilder auf Letter-Seiten (in Punkten) und schreibt die Datei über PDFsharp.
Imports System.ComponentModel
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Global.C1.C1Pdf

    ''' <summary>
    ''' Draws text lines, frames and PNG-converted images on Letter pages measured in points, and
    ''' writes the file with PDFsharp. Only one XGraphics is kept open: NewPage and Save dispose it,
    ''' and the first drawing call on a page opens it. Landscape therefore resizes the current page
    ''' only while nothing has been drawn on it. Fonts are looked up by style alone, so every text
    ''' is drawn in Liberation Sans or DejaVu Sans, regular or bold, whatever family or italic flag
    ''' is asked for.
    ''' </summary>
    Public Class C1PdfDocument
        Inherits Component

        Private ReadOnly _dokument As New PdfDocument()
        Private _seite As PdfPage
        Private _gfx As XGraphics
        Private _quer As Boolean

        Public Property RotateAngle As Single
        Public Property UseFileCaching As Boolean

        Public Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New Schriften()
            NewPage()
        End Sub

        ' Gilt für die aktuelle Seite, solange auf ihr noch nichts gezeichnet ist, und für alle neuen.
        Public Property Landscape As Boolean
            Get
                Return _quer
            End Get
            Set(value As Boolean)
                _quer = value
                If _gfx IsNot Nothing Then Return
                _seite.Width = XUnit.FromPoint(PageRectangle.Width)
                _seite.Height = XUnit.FromPoint(PageRectangle.Height)
            End Set
        End Property

        ' Letter: 612 x 792 Punkte, im Querformat mit getauschter Breite und Höhe
        Public ReadOnly Property PageRectangle As RectangleF
            Get
                Return If(_quer, New RectangleF(0, 0, 792, 612), New RectangleF(0, 0, 612, 792))
            End Get
        End Property

        Public Sub NewPage()
            If _gfx IsNot Nothing Then _gfx.Dispose()
            _gfx = Nothing
            _seite = _dokument.AddPage()
            Landscape = _quer
        End Sub

        Private Function Zeichenfläche() As XGraphics
            If _gfx Is Nothing Then _gfx = XGraphics.FromPdfPage(_seite)
            Return _gfx
        End Function

        Private Shared Function Farbe(c As Color) As XColor
            Return XColor.FromArgb(c.ToArgb())
        End Function

        ' Mehrzeiliger Text wird als Block im Rechteck ausgerichtet.
        Public Sub DrawString(text As String, font As Font, brush As Brush, rc As RectangleF, sf As StringFormat)
            Dim schrift As New XFont(font.Name, font.SizeInPoints, If(font.Bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
            Dim pinsel As New XSolidBrush(Farbe(If(TypeOf brush Is SolidBrush, DirectCast(brush, SolidBrush).Color, Color.Black)))
            Dim zeilen() As String = If(text, "").Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
            Dim zeilenhöhe As Double = schrift.GetHeight()
            Dim y As Double = rc.Y
            If sf.LineAlignment = StringAlignment.Center Then y += (rc.Height - zeilen.Length * zeilenhöhe) / 2
            If sf.LineAlignment = StringAlignment.Far Then y = rc.Bottom - zeilen.Length * zeilenhöhe
            Dim format As New XStringFormat With {.Alignment = CType(sf.Alignment, XStringAlignment), .LineAlignment = XLineAlignment.Near}
            For Each zeile As String In zeilen
                Zeichenfläche().DrawString(zeile, schrift, pinsel, New XRect(rc.X, y, rc.Width, zeilenhöhe), format)
                y += zeilenhöhe
            Next
        End Sub

        Public Sub DrawRectangle(pen As Pen, rc As RectangleF)
            Zeichenfläche().DrawRectangle(New XPen(Farbe(pen.Color), pen.Width), rc.X, rc.Y, rc.Width, rc.Height)
        End Sub

        ' Das Bild wird in das Rechteck eingepasst.
        Public Sub DrawImage(image As Image, rc As RectangleF)
            Dim daten As New MemoryStream()
            image.Save(daten, Imaging.ImageFormat.Png)
            daten.Position = 0
            Zeichenfläche().DrawImage(XImage.FromStream(daten), rc.X, rc.Y, rc.Width, rc.Height)
        End Sub

        Public Sub Save(fileName As String)
            If _gfx IsNot Nothing Then _gfx.Dispose()
            _gfx = Nothing
            _dokument.Save(fileName)
        End Sub
    End Class

    ' PDFsharp braucht unter Linux die Bytes einer TrueType-Datei: Liberation Sans, sonst DejaVu Sans.
    Friend Class Schriften
        Implements IFontResolver

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "Bold", "Regular"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            For Each datei As String In {"/usr/share/fonts/truetype/liberation2/LiberationSans-" & faceName & ".ttf",
                                         "/usr/share/fonts/truetype/dejavu/DejaVuSans" & If(faceName = "Bold", "-Bold", "") & ".ttf"}
                If File.Exists(datei) Then Return File.ReadAllBytes(datei)
            Next
            Return Nothing
        End Function
    End Class
End Namespace
