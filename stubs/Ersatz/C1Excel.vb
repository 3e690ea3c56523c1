' Ersatz für C1.C1Excel (ComponentOne Excel), das hier nicht zu haben ist: lädt und speichert
' .xls-Dateien (Excel 97-2003) über NPOI, mit eingefrorenen Zeilen und Seiteneinstellungen.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Global.C1.C1Excel

    Public Class C1XLBook
        Inherits Component

        Private _buch As New HSSFWorkbook()

        ''' <summary>
        ''' Reads only the .xls format through HSSFWorkbook, and Save always writes .xls whatever
        ''' the file name, whereas ComponentOne's C1XLBook also loads and saves .xlsx files.
        ''' </summary>
        Public Sub Load(fileName As String)
            Using datei As FileStream = File.OpenRead(fileName)
                _buch = New HSSFWorkbook(datei)
            End Using
        End Sub

        Public ReadOnly Property Sheets(index As Integer) As XLSheet
            Get
                Return New XLSheet(_buch.GetSheetAt(index))
            End Get
        End Property

        Public Sub Save(fileName As String)
            Using datei As FileStream = File.Create(fileName)
                _buch.Write(datei)
            End Using
        End Sub
    End Class

    Public Class XLSheet
        Public ReadOnly Property Rows As XLRowCollection
        Public ReadOnly Property PrintSettings As XLPrintSettings

        Friend Sub New(blatt As ISheet)
            Rows = New XLRowCollection(blatt)
            PrintSettings = New XLPrintSettings(blatt)
        End Sub
    End Class

    ''' <summary>
    ''' Frozen, the margins, Landscape, Header and Footer are write-only in this stub, unlike
    ''' C1Excel, where they can also be read back.
    ''' </summary>
    Public Class XLRowCollection
        Private ReadOnly _blatt As ISheet

        Friend Sub New(blatt As ISheet)
            _blatt = blatt
        End Sub

        ' Anzahl der Zeilen, die beim Blättern oben stehen bleiben
        Public WriteOnly Property Frozen As Integer
            Set(value As Integer)
                _blatt.CreateFreezePane(0, value)
            End Set
        End Property
    End Class

    ' Seiteneinstellungen; Ränder in Zoll
    Public Class XLPrintSettings
        Private ReadOnly _blatt As ISheet

        Friend Sub New(blatt As ISheet)
            _blatt = blatt
        End Sub

        Public WriteOnly Property Landscape As Boolean
            Set(value As Boolean)
                _blatt.PrintSetup.Landscape = value
            End Set
        End Property

        Public WriteOnly Property MarginTop As Double
            Set(value As Double)
                _blatt.SetMargin(MarginType.TopMargin, value)
            End Set
        End Property

        Public WriteOnly Property MarginBottom As Double
            Set(value As Double)
                _blatt.SetMargin(MarginType.BottomMargin, value)
            End Set
        End Property

        Public WriteOnly Property MarginHeader As Double
            Set(value As Double)
                _blatt.PrintSetup.HeaderMargin = value
            End Set
        End Property

        Public WriteOnly Property MarginFooter As Double
            Set(value As Double)
                _blatt.PrintSetup.FooterMargin = value
            End Set
        End Property

        Public WriteOnly Property Header As String
            Set(value As String)
                Teilen(_blatt.Header, value)
            End Set
        End Property

        Public WriteOnly Property Footer As String
            Set(value As String)
                Teilen(_blatt.Footer, value)
            End Set
        End Property

        ' "&L", "&C" und "&R" leiten den linken, mittleren und rechten Teil ein; ohne Angabe gilt die Mitte.
        Private Shared Sub Teilen(ziel As IHeaderFooter, text As String)
            Dim teile As New Dictionary(Of String, String) From {{"&L", ""}, {"&C", ""}, {"&R", ""}}
            Dim teil As String = "&C"
            For Each stück As String In Regex.Split(If(text, ""), "(&[LCR])")
                If teile.ContainsKey(stück) Then teil = stück Else teile(teil) &= stück
            Next
            ziel.Left = teile("&L")
            ziel.Center = teile("&C")
            ziel.Right = teile("&R")
        End Sub
    End Class
End Namespace
