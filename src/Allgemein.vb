Imports System.IO
''' <summary>
''' Programmweite Werte, die Form1, ExcelExport1 und FlexPdfCreator lesen.
''' </summary>
Module Allgemein
    Public Programmname As String = "2016"
    ' Benutzerbezogener Datenordner; Form1_Load legt ihn an.
    Public appdatapath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Kfz-Rechner")
    ' Grundeinstellungen (fgVW)
    Public dateiVerwaltung As String = Path.Combine(appdatapath, "Grundeinstellungen.dat")
    ' Pfad ohne Endung für Excel- und Pdf-Export
    Public Excel_Speicherort As String = Path.Combine(appdatapath, "Kfz-Rechner")
    Public Fußtext As String = "Kfz-Rechner " & Programmname
    Public docname As String = ""
    Public Kopfzeile As String = ""
    Public Fußzeile As String = ""
End Module
