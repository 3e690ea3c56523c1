Imports System.IO

''' <summary>
''' Regeln, Zweige und Fehlerwege, auf denen die Aufgaben beruhen.
''' </summary>
Public Class RegelTests
    Implements IDisposable

    Private ReadOnly f As Prüfform = Formular()
    Private Shared ReadOnly Rot As Color = Color.LightSalmon

    ''' <summary>
    ''' xUnit creates a new instance of this class for every test, so each test works on a fresh
    ''' form from the field initializer, and this method releases that form afterwards.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the three input fields that every 1% example needs, in this order, but does not
    ''' calculate; callers set any further fields first and then call Berechnen or Prüfen.
    ''' </summary>
    Private Sub Beispiel_1Prozent(blp As String, tage As String, entfernung As String)
        Eingeben(f.BLP, blp)
        Eingeben(f.N_Tage, tage)
        Eingeben(f.Entfernung, entfernung)
    End Sub

    ''' <summary>
    ''' Runs the calculation and then checks the whole outcome: the status text, its background
    ''' colour, and whether the result box is shown. Red errors keep the box hidden, while yellow
    ''' hints still let it appear.
    ''' </summary>
    Private Sub Prüfen(meldung As String, farbe As Color, ergebnis As Boolean)
        Berechnen(f)
        Assert.Equal(meldung, f.TTs.Text)
        Assert.Equal(farbe, f.TTs.BackColor)
        Assert.Equal(ergebnis, f.ErgBox.Visible)
    End Sub

    <Fact>
    Public Sub Eingabeprüfung_rote_Fehler()
        ' Index 1 makes the interval disagree with the month count, so the second selector is
        ' coloured red as well.
        f.Combo9.SelectedIndex = 1
        Prüfen("Das Zeitintervall stimmt nicht überein mit der Anzahl der Monate bei den Angaben zu 1%-Methode", Rot, False)
        Assert.Equal(Rot, f.Combo10.BackColor)

        ' The checks run one after another on the same form, so each step must clear the previous
        ' error before the next message can surface.
        f.combo1.SelectedIndex = 10
        f.combo4.SelectedIndex = 1
        Prüfen("Sie müssen Kfz-Kosten eingeben !", Rot, False)

        JobTests.Beispiel_Fahrtenbuch(f)
        f.Combo9.SelectedIndex = 0
        f.combo1.SelectedIndex = 11
        ' The date in the expected text comes from the acquisition date that the logbook example
        ' sets.
        Prüfen("Der erste Monat darf nicht vor dem Anschaffungsdatum (=15.03.2007) liegen !", Rot, False)

        f.AK_Datum.Value = "15.03.2008"
        Prüfen("Das Anschaffungsjahr darf nicht nach dem Ende des Wirtschaftsjahres liegen.", Rot, False)
        ' This error also switches the tab control to its second page, so the user lands on the
        ' field at fault.
        Assert.Equal(1, f.TabControl1.SelectedIndex)

        ' Moving the date back clears the previous error, so the next check can be reached.
        f.AK_Datum.Value = "15.01.2007"
        Eingeben(f.ND, "0")
        Prüfen("Sie haben AfA eingetragen und Anschaffungskosten von 0. Das ist nicht möglich.", Rot, False)

        Eingeben(f.ND, "72")
        Eingeben(f.km_Betrieb, "0")
        Eingeben(f.km_Privat, "0")
        Eingeben(f.N_Tage, "0")
        Prüfen("Sie müssen die Fahr-Kilometer eingeben.", Rot, False)
    End Sub

    <Fact>
    Public Sub Eingabeprüfung_gelbe_Hinweise_lassen_rechnen()
        Beispiel_1Prozent("30000", "300", "10")
        ' A count of 300 usage days over 12 months only raises a hint, so the result is still
        ' shown.
        Prüfen("Hinweis: Die Anzahl von 300 Nutzungstagen ist für einen Zeitraum von 12 Monaten relativ groß.", Color.Yellow, True)

        ' Fahrtenbuch mit betrieblicher Nutzung unter 50 %: die 1%-Zeilen bleiben leer
        JobTests.Beispiel_Fahrtenbuch(f)
        Eingeben(f.km_Betrieb, "1000")
        Eingeben(f.km_Privat, "20000")
        Prüfen("Die betriebliche Nutzung liegt nicht über 50%. Die 1%-Methode ist unzulässig !", Color.Yellow, True)
        Assert.Null(f.fgR(2, 2))
        Assert.Equal(5000.0, f.fgR(45, 3))
    End Sub

    <Fact>
    Public Sub Kostendeckel_greift_nicht_bei_hohen_Kosten()
        f.combo4.SelectedIndex = 1
        Beispiel_1Prozent("34567,89", "220", "20")
        Eingeben(f.Kosten_mVSt, "20000")
        Berechnen(f)
        ' With costs this high the cap does not apply, so row 8 keeps the entered costs minus
        ' 1320.
        Assert.Equal(20000.0 - 1320, f.fgR(8, 2))
        Assert.Equal(5304.0, f.fgR(9, 2))
        Assert.Equal(3312.0, f.fgR(12, 2))
    End Sub

    <Fact>
    Public Sub Negative_Differenz_nur_mit_combo5_Ja()
        Beispiel_1Prozent("10000", "220", "30")
        Berechnen(f)
        ' While combo5 stays at its first entry, a negative difference is clamped to 0 in row 5.
        Assert.Equal(0.0, f.fgR(5, 2))
        Assert.Equal(1200.0, f.fgR(7, 2))
        f.combo5.SelectedIndex = 1
        Berechnen(f)
        ' With index 1 the negative difference 1080 − 1980 = −900 is kept, and row 7 drops by the
        ' same 900, from 1200 to 300.
        Assert.Equal(1080.0 - 1980.0, f.fgR(5, 2))
        Assert.Equal(300.0, f.fgR(7, 2))
        Assert.Equal(0.0, f.fgR(20, 2))
    End Sub

    <Fact>
    Public Sub Gewinnkorrektur_gesondert_oder_in_der_Entnahme()
        Beispiel_1Prozent("34567,89", "220", "20")
        Berechnen(f)
        Assert.Equal(5304.0 + 629.28, f.fgR(16, 2))
        ' Row 20 stays hidden (height 0) until Combo7 selects index 0, which fills it and
        ' subtracts its 1164 from row 16.
        Assert.Equal(0, f.fgR.Rows(20).Height)
        f.Combo7.SelectedIndex = 0
        Berechnen(f)
        Assert.Equal(1164.0, f.fgR(20, 2))
        Assert.Equal(5304.0 + 629.28 - 1164.0, f.fgR(16, 2))
        Assert.Equal(20, f.fgR.Rows(20).Height)
    End Sub

    <Fact>
    Public Sub Ohne_Vorsteuerabzug_und_ohne_Privatfahrten()
        Beispiel_1Prozent("34567,89", "220", "20")
        ' Index 1 disables the cost field and forces combo3 to its second entry before any
        ' calculation.
        f.combo2.SelectedIndex = 1
        Assert.False(f.Kosten_mVSt.Enabled)
        Assert.Equal(1, f.combo3.SelectedIndex)
        ' The calculate button opens a question dialog, which is answered with No here.
        Dialog(Sub() f.Berechnen.PerformClick(), Knopf(DialogResult.No))
        Assert.Equal(0.0, f.fgR(2, 2))
        Assert.Equal({0.0, 0.0}, {f.fgR(12, 2), f.fgR(13, 2)})
    End Sub

    <Fact>
    Public Sub Leasingfahrzeug_ohne_AfA_Zeilen()
        JobTests.Beispiel_Fahrtenbuch(f)
        f.CheckBox1.Checked = True
        Assert.Equal(0.0, f.Afa.Value)
        Assert.False(f.GroupBox5.Enabled)
        Berechnen(f)
        Assert.True(f.ErgBox.Visible, f.TTs.Text)
        ' Range(40, 7) covers rows 40 to 46, all of which are hidden, while row 47 stays visible.
        Assert.All(Enumerable.Range(40, 7), Sub(r) Assert.Equal(0, f.fgR.Rows(r).Height))
        Assert.Equal(20, f.fgR.Rows(47).Height)
        Assert.Null(f.fgR(45, 3))
        Assert.Equal(4000.0, f.fgR(51, 2))
    End Sub

    <Fact>
    Public Sub Feldlogik_Methode_Kilometer_und_Enter()
        f.combo4.SelectedIndex = 2
        Assert.Equal(3, f.TabControl1.TabCount)
        Assert.Same(f.TabPage3, f.TabControl1.TabPages(1))
        Eingeben(f.km_Betrieb, "10000")
        Eingeben(f.km_Privat, "2000")
        Eingeben(f.Entfernung, "15")
        Eingeben(f.N_Tage, "200")
        ' The sum is 10000 + 2000 + 15 × 200 × 2 = 18000, and the share in Proz1 is 100 × 10000 /
        ' 18000 ≈ 55.6.
        Assert.Equal(18000.0, f.km_Summe.Value)
        Assert.Equal(6000.0, f.km_Wohnung.Value)
        Assert.Equal(100 * 10000 / 18000.0, f.Proz1.Value)
        f.combo4.SelectedIndex = 0
        Assert.Equal(2, f.TabControl1.TabCount)
        Assert.False(f.GroupBox2.Enabled)

        f.combo1.SelectedIndex = 5
        Assert.Equal(5, f.Combo10.SelectedIndex - f.Combo9.SelectedIndex)

        ' Return is sent as a real key press through xdotool, so this step needs a display. Warten
        ' gives the form time to move the focus on.
        Fokus(f.BLP)
        Ausgabe("xdotool", "key Return")
        Warten()
        Assert.False(f.BLP.Focused)
    End Sub

    <Fact>
    Public Sub Öffnen_weist_andere_Dateiendung_ab()
        ' A unique temp name with a .txt extension guarantees a file that exists but has a wrong
        ' extension.
        Dim pfad As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(pfad, "x")
        Dialog(Sub() f.ÖffnenToolStripMenuItem.PerformClick(), Datei(pfad))
        Assert.Equal("Kein zulässiger Dateityp. Nur Dateien mit der Endung .Kfz sind zulässig.", f.TTs.Text)
        Assert.Equal(Rot, f.TTs.BackColor)
        ' The rejected file must leave the window title unchanged.
        Assert.Equal("Kfz-Rechner " & Programmname, f.Text)
    End Sub

    <Fact>
    Public Sub AfA_Teiljahr_volles_Jahr_und_nach_Ende_der_Nutzungsdauer()
        Dim afa As Double
        Dim monate As Short
        Kfz_Afa(36000, #3/15/2007#, #3/1/2007#, #12/31/2007#, 72, afa, monate)
        ' The expected values match 36000 / 72 = 500 per month over the 10 months from March
        ' through December. The next call gives 36000 / 60 × 12 = 7200, and the third starts so
        ' early that nothing is left.
        Assert.Equal({5000.0, 10.0}, {afa, CDbl(monate)})
        Kfz_Afa(36000, #3/15/2006#, #1/1/2007#, #12/31/2007#, 60, afa, monate)
        Assert.Equal(7200.0, afa)
        Kfz_Afa(36000, #1/10/2001#, #1/1/2007#, #12/31/2007#, 72, afa, monate)
        Assert.Equal(0.0, afa)
    End Sub

    <Fact>
    Public Sub Monatsletzter_Zinstage_und_Runden()
        Dim tag As Date = #2/10/2008#
        ' The date is passed ByRef and moved to the last day of its month, including 29 February
        ' in the leap year 2008.
        monatsletzter(tag)
        Assert.Equal(#2/29/2008#, tag)
        tag = #12/28/2007#
        monatsletzter(tag)
        Assert.Equal(#12/31/2007#, tag)

        Dim tage As Integer
        ZinstagePANGV(#2/28/2007#, #12/31/2007#, tage)
        ' The expected counts follow 30 days per month: 10 months give 300 and 72 months give
        ' 2160.
        Assert.Equal(300, tage)
        ZinstagePANGV(#12/31/2006#, #12/31/2012#, tage)
        Assert.Equal(72 * 30, tage)
        ZinstagePANGV(#3/15/2007#, #4/15/2007#, tage)
        Assert.Equal(30, tage)

        ' 2.675 and 1.005 lie just below the midpoint in binary, so these pairs check that runden
        ' still rounds them away from zero, for negative values too.
        For Each paar As Double() In {New Double() {2.675, 2.68}, New Double() {-2.675, -2.68}, New Double() {1.005, 1.01}, New Double() {4140.004, 4140.0}}
            Dim wert As Double = paar(0)
            runden(wert, 2)
            Assert.Equal(paar(1), wert)
        Next
    End Sub
End Class
