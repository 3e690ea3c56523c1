Imports System.IO
Imports NPOI.HSSF.UserModel

''' <summary>
''' Ein kurzer Test je Aufgabe des Programms (shared/PROJECT.md), über Form1, wie ein Benutzer sie auslöst.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Drives the program through Form1 as a user would, with one Prüfform per test instance;
    ''' Prüfform skips Load, and Formular sets the basic settings and clicks Neu. Modal windows are
    ''' answered by the timer in Dialog. Calls to the desktop opener are checked by counting log
    ''' lines before an action and reading only the lines added after it. Excel_Speicherort is a
    ''' shared global, so every test that changes it puts it back. Tests never run in parallel.
    ''' </summary>
    Private ReadOnly f As Prüfform = Formular()
    ''' <summary>
    ''' A fresh folder per test instance, made unique by the GUID, so saved .Kfz files never collide
    ''' between tests; Dispose leaves it on disk.
    ''' </summary>
    Private ReadOnly ordner As String = Path.Combine(Path.GetTempPath(), "kfz-tests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(ordner)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    ''' <summary>
    ''' With the 0.30 rate per km set by Formular these give the values checked later: 12 × 1% of
    ''' 34500 = 4140, 12 × 0.03% × 34500 × 20 km = 2484, and 220 days × 20 km × 0.30 = 1320. The
    ''' list price 34567,89 is written with a decimal comma because the field parses with the
    ''' current culture.
    ''' </summary>
    Private Sub Beispiel_1Prozent()
        Eingeben(f.BLP, "34567,89")
        Eingeben(f.N_Tage, "220")
        Eingeben(f.Entfernung, "20")
    End Sub

    ' Fahrtenbuch: 36000 netto, 72 Monate, gekauft am 15.03. des Wirtschaftsjahres, Kosten März bis Dezember
    Friend Shared Sub Beispiel_Fahrtenbuch(f As Form1)
        ' Index 2 selects the logbook case, which is why Berechnen asks no question about private
        ' trips here.
        f.combo4.SelectedIndex = 2
        Eingeben(f.BLP, "40000")
        f.Combo9.SelectedIndex = 2
        f.combo1.SelectedIndex = 9
        Eingeben(f.N_Tage, "150")
        Eingeben(f.Entfernung, "10")
        Eingeben(f.Kosten_mVSt, "3000")
        Eingeben(f.Kosten_oVSt, "1000")
        Eingeben(f.Afa, "5000")
        f.AK_Datum.Value = "15.03." & f.combo6.Text
        Eingeben(f.AK, "36000")
        Eingeben(f.km_Betrieb, "20000")
        Eingeben(f.km_Privat, "5000")
    End Sub

    ''' <summary>
    ''' Runs the built program as its own mono process, with XDG_CONFIG_HOME pointing into the test
    ''' folder, so the settings folder it creates can be checked there.
    ''' </summary>
    <Fact>
    Public Sub Start_zeigt_die_Ablaufmeldung_und_endet_mit_Ja()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KfzEigenverbrauch.exe")
        Dim vorher As Integer = Protokollzeilen()
        Dim psi As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False}
        psi.EnvironmentVariables("XDG_CONFIG_HOME") = ordner
        Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
            ' Ja auf die Frage "Update prüfen ?"
            Ausgabe("timeout", "60 xdotool search --sync --name ""Update pr"" windowfocus --sync %1 key Return")
            Assert.True(p.WaitForExit(60000))
            ' Das Programm endet schon beim Drücken; danach gilt die Eingabetaste beim X-Server noch als
            ' gedrückt und wiederholt sich in jedes spätere Fenster, bis sie losgelassen wird.
            Ausgabe("xdotool", "keyup Return")
        End Using
        ' Confirming the update question must call the opener exactly once, with the publisher
        ' page.
        Assert.Equal({"http://www.verlag.example"}, Neue_Zeilen(vorher))
        Assert.True(Directory.Exists(Path.Combine(ordner, "Kfz-Rechner")))
    End Sub

    <Fact>
    Public Sub Neu_fragt_nach_Änderung_und_leert()
        ' Ticking the box counts as a change, so Neu asks "Speichern"; answering No clears the
        ' form without saving.
        f.CheckBox1.Checked = True
        f.BLP.Value = 1000
        Assert.Equal("Speichern", Dialog(Sub() f.NeuToolStripMenuItem.PerformClick(), Knopf(DialogResult.No)))
        Assert.False(f.CheckBox1.Checked)
        Assert.Equal(0.0, f.BLP.Value)
        Assert.Equal("Kfz-Rechner " & Programmname, f.Text)

        ' Ja: scheitert das Speichern, bleiben die Eingaben; gelingt es, wird geleert und das Formular bleibt offen
        Dim pfad As String = Path.Combine(ordner, "neu", "n.Kfz")
        ' First save gives the form a file name; deleting the folder afterwards makes the next
        ' save fail.
        Directory.CreateDirectory(Path.GetDirectoryName(pfad))
        Dialog(Sub() f.SpeichernUnterToolStripMenuItem.PerformClick(), Datei(pfad))
        Eingeben(f.BLP, "2000")
        Directory.Delete(Path.GetDirectoryName(pfad), True)
        ' Yes with a failing save must keep the entered 2000.
        Dialog(Sub() f.ToolStripButtonNeu.PerformClick(), Knopf(DialogResult.Yes))
        Assert.Equal(2000.0, f.BLP.Value)
        ' With the folder back, Yes saves to the known path, then clears the form, and the form
        ' stays open.
        Directory.CreateDirectory(Path.GetDirectoryName(pfad))
        Assert.Equal("Speichern", Dialog(Sub() f.NeuToolStripMenuItem.PerformClick(), Knopf(DialogResult.Yes)))
        Assert.True(File.Exists(pfad))
        Assert.False(f.IsDisposed)
        Assert.Equal(0.0, f.BLP.Value)
    End Sub

    <Fact>
    Public Sub Speichern_unter_schreibt_Datei_und_Titel()
        Dim pfad As String = Path.Combine(ordner, "a.Kfz")
        Eingeben(f.BLP, "25000")
        Assert.NotNull(Dialog(Sub() f.SpeichernUnterToolStripMenuItem.PerformClick(), Datei(pfad)))
        Assert.True(File.Exists(pfad))
        Assert.Equal("Kfz-Rechner " & Programmname & "     " & pfad, f.Text)
        Assert.Equal(pfad, f.TTs.Text)
    End Sub

    <Fact>
    Public Sub Speichern_schreibt_ohne_Dialog_in_die_geöffnete_Datei()
        Dim pfad As String = Path.Combine(ordner, "b.Kfz")
        ' No file yet, so this Speichern opens the file dialog.
        Dialog(Sub() f.ToolStripButtonSpeichern.PerformClick(), Datei(pfad))
        Eingeben(f.BLP, "31000")
        ' Now a file is open: Null shows that no window appeared, and the Cancel answer would only
        ' have been used if one had.
        Assert.Null(Dialog(Sub() f.ToolStripButtonSpeichern.PerformClick(), Knopf(DialogResult.Cancel)))
        ' A second form that opens the saved file shows what really went to disk.
        Using g As Prüfform = Formular()
            Dialog(Sub() g.ÖffnenToolStripMenuItem.PerformClick(), Datei(pfad))
            Assert.Equal(31000.0, g.BLP.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Öffnen_stellt_jedes_Feld_wieder_her()
        Dim pfad As String = Path.Combine(ordner, "c.Kfz")
        Beispiel_Fahrtenbuch(f)
        f.combo2.SelectedIndex = 1
        ' ohne Auswahl gespeichert (-1)
        f.combo3.SelectedIndex = -1
        f.CheckBox1.Checked = True
        Eingeben(f.USt_pauschal, "0")
        Eingeben(f.Vorst_AK, "1234,5")
        Eingeben(f.ND, "60")
        Dialog(Sub() f.SpeichernUnterToolStripMenuItem.PerformClick(), Datei(pfad))
        Using g As Prüfform = Formular()
            Dialog(Sub() g.ÖffnenToolStripMenuItem.PerformClick(), Datei(pfad))
            ' Each field is compared by its Text with the control of the same name in the saving
            ' form.
            For Each feld As C1.Win.C1Input.C1TextBox In {g.BLP, g.N_Tage, g.Entfernung, g.Kosten_mVSt, g.Kosten_oVSt, g.Afa, g.km_Betrieb, g.km_Privat, g.USt_Proz, g.AK_Datum, g.AK, g.ND, g.Vorst_AK, g.USt_pauschal}
                Assert.Equal(DirectCast(f.Controls.Find(feld.Name, True)(0), TextBox).Text, feld.Text)
            Next
            For Each combo As ComboBox In {g.combo1, g.combo2, g.combo3, g.combo4, g.combo6, g.Combo9, g.Combo10}
                Assert.Equal(DirectCast(f.Controls.Find(combo.Name, True)(0), ComboBox).SelectedIndex, combo.SelectedIndex)
            Next
            Assert.True(g.CheckBox1.Checked)
            Assert.Equal(pfad, g.TTs.Text)
            ' 20000 business km + 5000 private km + 150 days × 10 km × 2 = 28000.
            Assert.Equal(25000.0 + 150 * 10 * 2, g.km_Summe.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Grundeinstellungen_werden_in_dateiVerwaltung_gespeichert()
        Eingeben(f.Umsatzsteuersatz, "16")
        Eingeben(f.EP, "0,38")
        f.combo5.SelectedIndex = 0
        f.Combo7.SelectedIndex = 0
        f.combo8.SelectedIndex = 1
        f.Combo11.SelectedIndex = 1
        ' Saving also writes the basic settings, which are read back below from dateiVerwaltung.
        Dialog(Sub() f.ToolStripButtonSpeichern.PerformClick(), Datei(Path.Combine(ordner, "d.Kfz")))
        ' so liest Form1_Load die Einstellungen zurück
        Using g As New Form1()
            g.fgVW.LoadGrid(dateiVerwaltung, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
            ' Rows 1 to 6 of column 2 hold, in order, the VAT rate 16, the combo5 index 0, the
            ' rate 0,38, the Combo7 index 0, the combo8 index 1 and the Combo11 index 1, all as
            ' strings.
            Assert.Equal(New Object() {"16", "0", "0,38", "0", "1", "1"}, Enumerable.Range(1, 6).Select(Function(r) g.fgVW(r, 2)).ToArray())
            ' die Prüfung auf leere Zellen in Form1_Load: eine gespeicherte 0 ist nicht leer
            Assert.False(g.fgVW(2, 2) = Nothing)
        End Using
    End Sub

    <Fact>
    Public Sub Berechnen_1Prozent_ohne_Kostendeckel()
        Beispiel_1Prozent()
        Assert.Equal("Privatfahrten ?", Berechnen(f))
        Assert.True(f.ErgBox.Visible)
        ' 4140, 2484 and 1320 follow from the example numbers, and 1164 = 2484 − 1320.
        Assert.Equal({4140.0, 2484.0, 1320.0, 1164.0}, {f.fgR(2, 2), f.fgR(3, 2), f.fgR(4, 2), f.fgR(5, 2)})
        Assert.Equal("nicht bekannt", f.fgR(8, 2))
        ' 629.28 = 19% of 80% of 4140 (4140 × 0.8 = 3312, × 0.19).
        Assert.Equal(629.28, f.fgR(13, 2))
        ' A row height of 0 keeps that row hidden in this case.
        Assert.Equal(0, f.fgR.Rows(21).Height)
        Assert.Equal(f.combo4.Text, f.fgG(0, 1))
    End Sub

    <Fact>
    Public Sub Berechnen_1Prozent_mit_Kostendeckel()
        ' Index 1 turns on the cost cap, so the total costs 3000 + 1000 + 2000 = 6000 limit the
        ' result.
        f.combo4.SelectedIndex = 1
        Beispiel_1Prozent()
        Eingeben(f.Kosten_mVSt, "3000")
        Eingeben(f.Kosten_oVSt, "1000")
        Eingeben(f.Afa, "2000")
        Berechnen(f)
        ' 6000 − 1320 = 4680, and rows 8 and 9 must agree.
        Assert.Equal(6000.0 - 1320.0, f.fgR(8, 2))
        Assert.Equal(f.fgR(8, 2), f.fgR(9, 2))
        ' Deckel greift: USt-Bemessungsgrundlage aus den tatsächlichen Kosten mit Vorsteuer und AfA
        Assert.Equal((3000.0 + 2000.0) * 50 / 100, f.fgR(12, 2))
        ' 475 = 19% of 2500.
        Assert.Equal(475.0, f.fgR(13, 2))
    End Sub

    <Fact>
    Public Sub Berechnen_mit_Fahrtenbuch()
        Beispiel_Fahrtenbuch(f)
        ' Null because in the logbook case no question window opens.
        Assert.Null(Berechnen(f))
        Assert.True(f.ErgBox.Visible, f.TTs.Text)
        Assert.Equal(11, f.Combo10.SelectedIndex)
        ' Column 3 uses 72 months and column 4 uses 60 months, so the depreciation for March to
        ' December of 36000 is 500 × 10 = 5000 in column 3 and 600 × 10 = 6000 in column 4.
        Assert.Equal({72.0, 60.0}, {CDbl(f.fgR(44, 3)), CDbl(f.fgR(44, 4))})
        Assert.Equal({5000.0, 6000.0}, {f.fgR(45, 3), f.fgR(45, 4)})
        Assert.Equal(3000.0 + 1000 + 5000, f.fgR(51, 3))
        ' Costs of 9000 spread over the 28000 km of the year.
        Assert.Equal(9000.0 / 28000, f.fgR(53, 3))
        ' VAT on the 5000 private km at that cost per km, rounded to cents.
        Assert.Equal(Math.Round(0.19 * 5000 * 9000.0 / 28000, 2), f.fgR(58, 4))
        Assert.Equal(20, f.fgR.Rows(40).Height)
        f.TabControl1.SelectedTab = f.TabPage3
        ' Leaving the date field with its text unchanged must not hide the result.
        Eingeben(f.AK_Datum, f.AK_Datum.Text)
        Assert.True(f.ErgBox.Visible)
    End Sub

    <Fact>
    Public Sub Eingabeprüfung_blockiert_mit_roter_Meldung()
        ' 400 days fail the check against the useful life; the message goes to the status field in
        ' red, and no result is shown.
        Eingeben(f.N_Tage, "400")
        Berechnen(f)
        Assert.Equal("Die Anzahl der Tage ist im Vergleich zur Nutzungsdauer in Monaten zu groß.", f.TTs.Text)
        Assert.Equal(Color.LightSalmon, f.TTs.BackColor)
        Assert.False(f.ErgBox.Visible)
    End Sub

    <Fact>
    Public Sub Feldlogik_leeres_Feld_wird_0_und_blendet_Ergebnis_aus()
        Beispiel_1Prozent()
        Berechnen(f)
        Assert.True(f.ErgBox.Visible)
        ' Emptying a field and leaving it writes "0" back, hides the result and turns off PDF
        ' export.
        Eingeben(f.Entfernung, "")
        Assert.Equal("0", f.Entfernung.Text)
        Assert.False(f.ErgBox.Visible)
        Assert.False(f.PDF_Export.Enabled)
        Assert.Equal(180.0 * 0 * 2, f.km_Wohnung.Value)

        ' ein beim Betreten leeres Feld bekommt einen Wert, dann wird es verlassen (Leave) ...
        Berechnen(f)
        ' Text is set directly, so the field is empty when the next input enters it.
        f.BLP.Text = ""
        Eingeben(f.BLP, "30000")
        Assert.False(f.ErgBox.Visible)
        ' The status text stays empty, so no message is left behind.
        Assert.Equal("", f.TTs.Text)
        ' ... oder ein anderes Fenster bekommt den Fokus (nur LostFocus)
        Berechnen(f)
        f.BLP.Text = ""
        ' Fokus uses xdotool because without a window manager no window becomes active on its own.
        Fokus(f.BLP)
        f.BLP.Text = "31000"
        Using g As New Form()
            g.Show()
            ' Activating another window gives BLP only LostFocus, with no Leave, and that alone
            ' must still hide the result.
            Fokus(g)
        End Using
        Assert.False(f.ErgBox.Visible)
        Assert.Equal("", f.TTs.Text)
    End Sub

    <Fact>
    Public Sub Drucken_zeigt_Vorschau_mit_Seiten()
        Beispiel_1Prozent()
        Berechnen(f)
        For Each eintrag As Tuple(Of ToolStripMenuItem, C1.Win.C1FlexGrid.C1FlexGrid) In {Tuple.Create(f.DruckenErgebnistableauToolStripMenuItem, f.fgR), Tuple.Create(f.DruckenEingabedatenToolStripMenuItem, f.fgG), Tuple.Create(f.DruckenToolStripMenuItem, f.fgR)}
            Dim seiten As Integer = 0
            ' PrintPage is counted on the grid's own PrintDocument to show the preview really
            ' rendered pages; the handler is removed again before the next entry.
            Dim zählen As Printing.PrintPageEventHandler = Sub(s, e) seiten += 1
            AddHandler eintrag.Item2.PrintParameters.PrintDocument.PrintPage, zählen
            ' The preview window is titled "Kfz-Rechner" and is closed as soon as it appears.
            Assert.Equal("Kfz-Rechner", Dialog(Sub() eintrag.Item1.PerformClick(), Sub(d) d.Close()))
            RemoveHandler eintrag.Item2.PrintParameters.PrintDocument.PrintPage, zählen
            Assert.True(seiten > 0, eintrag.Item1.Name)
        Next
    End Sub

    <Fact>
    Public Sub Excel_Export_schreibt_xls_und_übergibt_sie_dem_Öffner()
        Beispiel_1Prozent()
        Berechnen(f)
        For Each eintrag As ToolStripMenuItem In {f.ExcelErgebnistableauToolStripMenuItem, f.ExcelEingabedatenToolStripMenuItem}
            Dim vorher As Integer = Protokollzeilen()
            eintrag.PerformClick()
            ' Each export hands exactly one file, the .xls at Excel_Speicherort, to the opener.
            Assert.Equal({Excel_Speicherort & ".xls"}, Neue_Zeilen(vorher))
            Using datei As FileStream = File.OpenRead(Excel_Speicherort & ".xls")
                Dim blatt As NPOI.SS.UserModel.ISheet = New HSSFWorkbook(datei).GetSheetAt(0)
                If eintrag Is f.ExcelErgebnistableauToolStripMenuItem Then
                    Assert.Equal(4140.0, blatt.GetRow(2).GetCell(1).NumericCellValue)
                Else
                    Assert.Equal(f.combo4.Text, blatt.GetRow(0).GetCell(0).StringCellValue)
                End If
                Assert.Equal("Kfz-Rechner", blatt.Header.Center)
                Assert.Equal("Seite: &P/&N", blatt.Footer.Right)
                ' A split position of 1 means the first row is frozen.
                Assert.Equal(1, blatt.PaneInformation.HorizontalSplitPosition)
            End Using
        Next
        Ohne_Zielordner(f.ExcelErgebnistableauToolStripMenuItem)
    End Sub

    ' Ein Zielordner, den es nicht gibt: der Export endet mit einer Meldung, statt endlos neue Namen zu versuchen.
    Private Sub Ohne_Zielordner(eintrag As ToolStripMenuItem)
        Dim vorher As String = Excel_Speicherort
        Excel_Speicherort = Path.Combine(ordner, "fehlt", "Kfz-Rechner")
        Try
            Dim zeilen As Integer = Protokollzeilen()
            ' The error message is answered with OK, and the opener must not be called.
            Assert.NotNull(Dialog(Sub() eintrag.PerformClick(), Knopf(DialogResult.OK)))
            Assert.Empty(Neue_Zeilen(zeilen))
        Finally
            ' Restored because Excel_Speicherort is global and later tests expect the usual
            ' target.
            Excel_Speicherort = vorher
        End Try
    End Sub

    <Fact>
    Public Sub Pdf_Export_schreibt_pdf_und_übergibt_sie_dem_Öffner()
        Beispiel_1Prozent()
        Berechnen(f)
        For Each eintrag As ToolStripMenuItem In {f.PdfErgebnistableauToolStripMenuItem, f.PdfEingabedatenToolStripMenuItem}
            Dim vorher As Integer = Protokollzeilen()
            eintrag.PerformClick()
            Assert.Equal({Excel_Speicherort & ".pdf"}, Neue_Zeilen(vorher))
            Dim text As String = Ausgabe("pdftotext", """" & Excel_Speicherort & ".pdf"" -")
            Assert.Contains("Kfz-Rechner", text)
            ' pdftotext with "-" writes the text to standard output, which Ausgabe returns.
            Assert.Contains(Fußtext, text)
        Next
        ' Spalte 2 mit "*" begrenzt den ersten Block: die zweite Seite zeigt nur die Spalten 3 und 4
        f.fgR.Cols(2).UserData = "*"
        f.PdfErgebnistableauToolStripMenuItem.PerformClick()
        ' pdfimages -list begins with two header lines, skipped below; the fourth column of each
        ' remaining line is the image width.
        Dim bilder As String() = Ausgabe("pdfimages", "-list """ & Excel_Speicherort & ".pdf""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim breiten As String() = bilder.Skip(2).Select(Function(z) z.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(3)).ToArray()
        ' Two images, one per block, each as wide as the grid image of columns 1–2 and of columns
        ' 3–4.
        Assert.Equal({f.fgR.CreateImage(1, 1, 1, 2).Width.ToString(), f.fgR.CreateImage(1, 3, 1, 4).Width.ToString()}, breiten)
        Ohne_Zielordner(f.PdfErgebnistableauToolStripMenuItem)
    End Sub

    <Fact>
    Public Sub Beenden_und_Schließen_fragen_und_brechen_ab()
        f.CheckBox1.Checked = True
        ' Cancel in the save question stops both Beenden and Close, so the form stays shown.
        Assert.Equal("Speichern", Dialog(Sub() f.BeendenToolStripMenuItem.PerformClick(), Knopf(DialogResult.Cancel)))
        Assert.Equal("Speichern", Dialog(Sub() f.Close(), Knopf(DialogResult.Cancel)))
        Assert.False(f.IsDisposed)
        Assert.True(f.Visible)

        ' Ja, aber das Speichern scheitert: das Formular bleibt offen
        Dim pfad As String = Path.Combine(ordner, "zu", "z.Kfz")
        Directory.CreateDirectory(Path.GetDirectoryName(pfad))
        Dialog(Sub() f.SpeichernUnterToolStripMenuItem.PerformClick(), Datei(pfad))
        Directory.Delete(Path.GetDirectoryName(pfad), True)
        ' Changing the box after the save leaves unsaved changes again, so Close asks once more.
        f.CheckBox1.Checked = False
        Assert.Equal("Speichern", Dialog(Sub() f.Close(), Knopf(DialogResult.Yes)))
        Assert.False(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Bearbeiten_Rückgängig_löscht_das_letzte_Zeichen()
        f.BLP.Text = "12345"
        Fokus(f.BLP)
        f.RückgängigToolStripMenuItem.PerformClick()
        Warten()
        ' Undo is expected to take back only the last character.
        Assert.Equal("1234", f.BLP.Text)
    End Sub

    <Fact>
    Public Sub Hilfe_fordert_die_Hilfe_an()
        Dim angefordert As Boolean = False
        AddHandler f.HelpRequested, Sub(s, e) angefordert = True
        Fokus(f.BLP)
        f.HilfeToolStripMenuItem.PerformClick()
        Warten()
        Assert.True(angefordert)
        ' "0" shows that F1 was not typed into the field as a character.
        Assert.Equal("0", f.BLP.Text)
    End Sub

    <Fact>
    Public Sub Verlagsseite_aus_Impressum_Nutzungsbedingungen_und_Update()
        Dim vorher As Integer = Protokollzeilen()
        f.ImpressumToolStripMenuItem.PerformClick()
        f.NutzungsbestimmungenToolStripMenuItem.PerformClick()
        f.UpdatePrüfenToolStripMenuItem.PerformClick()
        ' Each of the three items calls the opener once with the publisher page.
        Assert.Equal(Enumerable.Repeat("http://www.verlag.example", 3), Neue_Zeilen(vorher))
    End Sub
End Class
