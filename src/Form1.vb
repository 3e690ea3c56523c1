' Holds the designer-generated part of the main form: menu items for printing, update checks and
' help, a flat-rate VAT input with its labels and a combo box, plus form-wide state fields used by
' the rest of the class. The constructor builds all controls through InitializeComponent, and
' Dispose releases the designer's component container before the base form cleans up.
Imports C1.C1Excel
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripDrucken As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents DruckenErgebnistableauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenEingabedatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatePrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents USt_pauschal As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Combo11 As System.Windows.Forms.ComboBox
    Friend WithEvents FragezeichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NutzungsbestimmungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim datenänderung As Boolean
    Dim abbruch As Boolean = False
    Dim datok As Boolean = True
    Dim Dateiname As String
    Dim inhalt As String
    Dim i, j, z As Integer
    Dim loctoParseExact As DateTime
    ''' <summary>
    ''' Accepted date patterns, with or without dots and with two- or four-digit years; for example
    ''' "05032024" fits "ddMMyyyy" and "5.3.24" fits "d.M.yy".
    ''' </summary>
    Dim zulässig() As String = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}

    Dim wertalt, comboindexalt, checkindexalt As Object
    Dim tb As TextBox
    Dim tk As ComboBox
    Dim tc As CheckBox
    Dim Abstand As Integer

    Dim fgEff As New C1.Win.C1FlexGrid.C1FlexGrid

    Dim effektivzins, hi1, hi2, hi3 As Double
    Dim Afa_mo1, Afa_mo2 As Short

    Dim startdatum, enddatum As DateTime

    ''' <summary>
    ''' Starts True, while abbruch starts False and datok starts True, so a new form begins in a
    ''' valid, non-cancelled state.
    ''' </summary>
    Dim PrivFahrt As Boolean = True
    Dim reply As Object

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no components, and it is only released
        ' on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, so the base form releases its handle and child controls either way.
        MyBase.Dispose(disposing)
    End Sub

End Class
