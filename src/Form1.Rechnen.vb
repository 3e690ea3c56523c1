' Builds a tax worksheet in the grid fgR for the private use of a vehicle. The sum is made by the
' 1% method and, when combo4 index is 2, also from logbook costs per kilometre. rechnen resets and
' styles the grid and runs the kilometre and cost helpers. It stops unless datok is True after
' datcheck, then sets the form field PrivFahrt, hides rows that do not apply and writes labels,
' formula texts and amounts. Later cells are computed from cells filled earlier, so the order of
' assignments carries the calculation, and hi1 is reused as scratch for two sections.
Imports C1.Win.C1FlexGrid

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the whole worksheet from the current form inputs on every call, always starting
    ''' from a cleared grid; any exception ends the run and only its message reaches the user.
    ''' </summary>
    Private Sub rechnen()
        Try
            fgR.Clear()
            ' Columns 2 to 4 carry the amounts and show two decimals with group separators.
            fgR.Cols(2).Format = "##,##0.00"
            fgR.Cols(3).Format = "##,##0.00"
            fgR.Cols(4).Format = "##,##0.00"

            fgR.Styles.Normal.WordWrap = True
            ' With free merging, the rows enabled here show their formula text, written into both
            ' columns 3 and 4, as one merged cell across both columns.
            fgR.AllowMerging = AllowMergingEnum.Free
            fgR.Rows(2).AllowMerging = True
            fgR.Rows(3).AllowMerging = True
            fgR.Rows(4).AllowMerging = True
            fgR.Rows(8).AllowMerging = True
            fgR.Rows(12).AllowMerging = True

            ' The bold style is used for the section headings in column 1 of rows 1, 5, 20, 39, 65
            ' and 78.
            Dim fett As CellStyle = fgR.Styles.Add("Fett")
            fett.Font = New Font("Tahoma", 9, FontStyle.Bold)

            ' Four decimals are kept for the cost per kilometre in row 53, columns 3 and 4.
            Dim stellen As CellStyle = fgR.Styles.Add("Stellen")
            stellen.Format = "##,##0.0000"

            Dim Cell As CellRange = fgR.GetCellRange(5, 1, 5, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(20, 1, 20, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(65, 1, 65, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(78, 1, 78, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(1, 1, 1, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(39, 1, 39, 1)
            Cell.Style = fgR.Styles("Fett")

            Cell = fgR.GetCellRange(53, 3, 53, 4)
            Cell.Style = fgR.Styles("Stellen")


            Dim ust As Double
            Dim AStotal As Double
            Dim festgelegt As Boolean
            Dim betriebsausgaben As Double
            Dim USt_auf_vStEntn As Double

            TabControl1.SelectedIndex = 0
            ' The rate is entered as a percentage and stored as a fraction, e.g. 19 becomes 0.19.
            ust = Umsatzsteuersatz.Value / 100
            festgelegt = False
            TabControl1.Focus()

            TabControl1.SelectedIndex = 0
            ' Kilometres and total costs are prepared before datcheck runs; if datok is then False
            ' the run ends with the grid cleared and left empty.
            Km_Wohnung_AS()    ' Aufgabenstelleung nach :nur Entfernungspauschale oder nur Reisekosten
            Gesamtkilometer_Berechnen()
            GesKost_Rechnen()    ' Kostensummenberechnung 
            datcheck()
            If datok = False Then Exit Sub
            '
            ' Variante "1%-Methode"----------------------------------
            If combo4.SelectedIndex <> 2 And Combo11.SelectedIndex = 0 Then
                ' Only outside the logbook variant, with Combo11 index 0, is the user asked about
                ' other private trips. With a logbook they follow from km_Privat being nonzero,
                ' and any other Combo11 choice assumes private trips.
                reply = MsgBox("Wird der PKW außer zu den Fahrten Wohnung/Arbeitsstätte auch zu anderen Privatfahrten genutzt ?", MsgBoxStyle.YesNo, "Privatfahrten ?")
                If reply = vbNo Then
                    PrivFahrt = False
                ElseIf reply = vbYes Then
                    PrivFahrt = True
                End If
            ElseIf combo4.SelectedIndex = 2 And Combo11.SelectedIndex = 0 Then
                If km_Privat.Value = 0 Then
                    PrivFahrt = False
                Else
                    PrivFahrt = True
                End If
            Else
                PrivFahrt = True
            End If
            '
            ' row(0) ausblenden und rows aktualisieren
            fgR.Rows(0).Height = 0
            ' Column 0 numbers the rows and every row is first made visible at height 20, so the
            ' hiding below starts from a known state.
            For i = 1 To fgR.Rows.Count - 1
                fgR(i, 0) = i
                fgR.Rows(i).Height = 20
            Next
            '
            If combo4.SelectedIndex <> 2 Then
                ' Without a logbook everything from row 21 down is hidden; with a logbook only
                ' rows 21 to 36 are.
                For i = 21 To fgR.Rows.Count - 1
                    fgR.Rows(i).Height = 0
                Next
            Else
                For i = 21 To 36
                    fgR.Rows(i).Height = 0
                Next
                ' Hides only the depreciation rows; the cost block from its heading row 47 on stays.
                If CheckBox1.Checked Then
                    For i = 40 To 46
                        fgR.Rows(i).Height = 0
                    Next
                End If
            End If

            '
            Dim AuswertungszeitraumIM As Double
            ' The price is cut down to whole hundreds, e.g. 34,567 becomes 34,500.
            AuswertungszeitraumIM = 100 * Int(BLP.Value / 100)
            '
            ' dataGrid einstellungen
            fgR.Cols(0).Width = 20
            fgR.Cols(1).Width = 250
            fgR.Cols(2).Width = 75
            fgR.Cols(3).Width = 85
            fgR.Cols(4).Width = 85
            fgR.Width = 540


            ' Rows 1 to 20 hold the labels of the 1% calculation; columns 2 to 4 are filled below.
            fgR(1, 1) = "1%-Methode:"
            fgR(2, 1) = "a) Reine Privatfahrten"
            fgR(3, 1) = "   Fahrten Wohnung - Betrieb"
            fgR(4, 1) = "   ./. Entfernungspauschale"
            fgR(5, 1) = "b) n.abz. Betriebsausgaben"
            fgR(7, 1) = "c) Summe (a)+ (b)"
            fgR(8, 1) = "d) Kostendeckel"
            fgR(9, 1) = "e) Gewinnerhöhung = Minimum aus (c) und (d)"
            fgR(11, 1) = "Umsatzsteuer:"
            fgR(12, 1) = "USt-Bemessungsgrundlage"
            fgR(13, 1) = "Ust"
            '
            fgR(15, 1) = "Buchungssatz:"
            fgR(15, 2) = "Soll"
            fgR(15, 3) = "Haben"
            fgR(16, 1) = "Unentgeltliche Wertabgaben"
            fgR(17, 1) = "Entnahme sonstige Leistung (inkl.USt)"
            fgR(18, 1) = "Entnahme sonstige Leistung (ohne USt)"
            '
            fgR(20, 1) = "Außerbilanzielle Gewinnkorrektur"
            '


            If combo4.SelectedIndex <> 2 Or (Proz1.Value + Proz3.Value) > 50 Then  ' auch bei Kfz>50% Fahrtenbuch  

                ' The 1% block runs for every non-logbook case, and for the logbook case when
                ' Proz1 plus Proz3 exceeds 50. Row 2 is 1% of the price per month over
                ' combo1.SelectedIndex + 1 months, e.g. 34,500 × 0.01 × 12 = 4,140.
                If PrivFahrt = True Then
                    fgR(2, 2) = AuswertungszeitraumIM * 0.01 * (combo1.SelectedIndex + 1)
                Else
                    fgR(2, 2) = 0
                End If

                Cell = fgR.GetCellRange(2, 3, 2, 4)
                Cell.Data = "0.01 x " & AuswertungszeitraumIM & " € x " & combo1.Text & " Monate"

                ' Home-to-work use at 0.03% of the price per kilometre of distance per month, e.g.
                ' 0.0003 × 34,500 × 20 × 12 = 2,484.
                fgR(3, 2) = 0.0003 * AuswertungszeitraumIM * Entfernung.Value * (combo1.SelectedIndex + 1)
                runden(fgR(3, 2), 2)

                Cell = fgR.GetCellRange(3, 3, 3, 4)
                Cell.Data = "0.0003" & "x" & AuswertungszeitraumIM & "€x" & Entfernung.Text & "kmx" & combo1.Text & "Monate"

                ' The distance allowance is working days times distance times the rate, e.g. 220 ×
                ' 20 × 0.30 = 1,320.
                fgR(4, 2) = N_Tage.Value * Entfernung.Value * EP.Value
                Cell = fgR.GetCellRange(4, 3, 4, 4)
                Cell.Data = N_Tage.Text & " Tage x " & Entfernung.Text & " km x " & EP.Text & " €/km"


                ' The non-deductible part is the excess over the allowance, e.g. 2,484 − 1,320 =
                ' 1,164. It is clamped at zero only when combo5 index is 0, so otherwise a
                ' negative value lowers the sum in row 7.
                hi1 = fgR(3, 2) - fgR(4, 2)
                If combo5.SelectedIndex = 0 Then
                    If hi1 < 0 Then hi1 = 0
                End If

                fgR(5, 2) = hi1
                '
                fgR(7, 2) = fgR(2, 2) + fgR(5, 2)
                ' The cap in row 8 is total costs less the allowance, and row 9 takes the smaller
                ' of rows 7 and 8. festgelegt records whether the cap won, and on a tie the cap is
                ' chosen.
                If combo4.SelectedIndex <> 0 Then   ' nicht nötig, wg. der nächsten Anweisung
                    fgR(8, 2) = Geskost.Value - (N_Tage.Value * Entfernung.Value * EP.Value)

                    Cell = fgR.GetCellRange(8, 3, 8, 4)
                    Cell.Data = Geskost.Text & " € - " & fgR(4, 2) & " €"

                    If fgR(7, 2) < fgR(8, 2) Then
                        festgelegt = False
                        fgR(9, 2) = fgR(7, 2)
                    Else
                        festgelegt = True
                        fgR(9, 2) = fgR(8, 2)
                    End If

                Else            ' =0 d.h. Fahrten Wohnung-Arbeit > Deckel (= derz. Betriebskosten)
                    ' With combo4 index 0 no cap is known, so row 9 simply repeats row 7 and
                    ' festgelegt stays False.
                    festgelegt = False
                    fgR(8, 2) = "nicht bekannt"
                    fgR(9, 2) = fgR(7, 2)

                End If
                ' ===================================================================
                '
                'Variante "tatsächliche private Fahrten"------------------
                '
                If combo2.SelectedIndex = 0 Then

                    ' The VAT base is built only when combo2 index is 0 and private trips exist.
                    ' If the cap did not apply, it is USt_pauschal percent of the 1% amount, e.g.
                    ' 0.8 × 0.01 × 34,500 × 12 = 3,312. Otherwise it is the costs with input tax,
                    ' plus AfA when combo3 index is 0, times USt_Proz percent.
                    Cell = fgR.GetCellRange(12, 3, 12, 4)
                    If PrivFahrt = True Then
                        If festgelegt = False Then
                            AStotal = USt_pauschal.Value / 100 * 0.01 * AuswertungszeitraumIM * (combo1.SelectedIndex + 1)
                            Cell.Data = (USt_pauschal.Value / 100) & " x 0.01 x " & AuswertungszeitraumIM & " x " & combo1.Text & " Monate"
                        ElseIf combo3.SelectedIndex = 0 Then
                            AStotal = (Kosten_mVSt.Value + Afa.Value) * USt_Proz.Value / 100
                            Cell.Data = "(" & Kosten_mVSt.Text & " € + " & Afa.Text & " €) x " & USt_Proz.Text & "%"
                        Else
                            AStotal = Kosten_mVSt.Value * USt_Proz.Value / 100
                            Cell.Data = Kosten_mVSt.Text & " € x " & USt_Proz.Text & "%"
                        End If
                    Else
                        AStotal = 0
                    End If
                    fgR(12, 2) = AStotal
                    '
                Else
                    fgR(12, 2) = 0
                End If
                runden(fgR(12, 2), 2)
                '============================================================
                '


                If fgR(5, 2) > 0 Then
                    ' Only a positive row 5 counts as non-deductible expenses for the booking and
                    ' the correction row.
                    betriebsausgaben = fgR(5, 2)
                Else
                    betriebsausgaben = 0
                End If
                '
                ' Umsatzsteuer -------------------------------------
                USt_auf_vStEntn = AStotal * ust
                ' AStotal keeps its default of 0 when combo2 index is not 0, so the VAT is then 0.
                ' Otherwise it is base times rate, e.g. 3,312 × 0.19 = 629.28.
                runden(USt_auf_vStEntn, 2)
                fgR(13, 2) = USt_auf_vStEntn

                '
                fgR(16, 2) = fgR(9, 2) + fgR(13, 2) - betriebsausgaben
                ' The withdrawal to book is the profit increase plus VAT less the non-deductible
                ' expenses.
                runden(fgR(16, 2), 2)
                '
                ' Buchungssatz:
                '
                fgR(17, 3) = fgR(13, 2) * (100 + ust * 100) / (100 * ust)
                ' The VAT is grossed up to the amount including VAT, e.g. 629.28 × 1.19 / 0.19 =
                ' 3,941.28; row 18 gets the rest of the withdrawal.
                runden(fgR(17, 3), 2)
                fgR(18, 3) = fgR(16, 2) - fgR(17, 3)
                '
                fgR(20, 2) = betriebsausgaben

                'combo5.SelectedIndex=0: voller Abzug, Combo5.SelectedIndex=1:Gewinnerhöhung
                fgR(17, 1) = "Entnahme sonstige Leistung (inkl.USt : " & fgR(13, 2) & " € )"
                ' With Combo7 index 1 the off-balance correction is moved into the booking
                ' amounts, and row 20 is zeroed and hidden; any other choice keeps row 20 visible.
                If Combo7.SelectedIndex = 1 Then '  Außerbilanzielle Gewinnkorrektur
                    fgR(16, 2) = fgR(16, 2) + fgR(20, 2)
                    fgR(18, 3) = fgR(18, 3) + fgR(20, 2)
                    fgR(20, 2) = 0
                    fgR.Rows(20).Height = 0
                Else
                    fgR.Rows(20).Height = 20
                End If

            End If
            '
            '===============================
            '
            If combo4.SelectedIndex = 2 Then       ' 1%-Methode und Variante Fahrtenbuch
                ' The logbook section runs whenever combo4 index is 2, also after the 1% block
                ' above has run for it.
                fgR(39, 1) = "Fahrtenbuch:"
                ' The depreciation block in rows 40 to 45 is filled only when CheckBox1 is
                ' unchecked, matching the rows hidden above. The VAT column takes the net cost
                ' only when combo2 and combo3 are both at index 0.
                If CheckBox1.Checked = False Then
                    fgR(40, 1) = "AfA"            ' ausblendbar
                    fgR(40, 2) = "Vorspalte"      ' ausblendbar
                    fgR(40, 3) = "ESt"
                    fgR(40, 4) = "USt"
                    fgR(41, 1) = "Anschaffungskosten (netto):"
                    fgR(41, 2) = AK.Value
                    fgR(41, 3) = AK.Value
                    If combo2.SelectedIndex = 0 And combo3.SelectedIndex = 0 Then
                        fgR(41, 4) = AK.Value             ' brutto
                    Else
                        fgR(41, 4) = 0
                    End If
                    fgR(42, 1) = "USt (für EStl. AfA-BGL ):" ' Vorsteuer aus AK
                    ' With combo8 index 0 the input tax on the purchase is left out of the
                    ' income-tax basis and its row is hidden; otherwise Vorst_AK is added to it in
                    ' row 43.
                    If combo8.SelectedIndex = 0 Then
                        fgR(42, 3) = 0
                        fgR.Rows(42).Height = 0
                    Else
                        fgR(42, 3) = Vorst_AK.Value
                        fgR.Rows(42).Height = 20
                    End If
                    fgR(42, 4) = 0

                    fgR(43, 1) = "Bemessungsgrundlage für AfA"
                    fgR(43, 3) = fgR(41, 3) + fgR(42, 3)  'esT
                    fgR(43, 4) = fgR(41, 4) + fgR(42, 4)  ' USt

                    fgR(44, 1) = "Gesamt-Abschreibungszeitraum in Monaten"
                    fgR(45, 1) = "AfA zeitanteilig " & Combo9.Text & "/" & combo6.Text & " bis " & Combo10.Text & "/" & combo6.Text

                    ' The months are capped at 72 for income tax and 60 for VAT, e.g. ND 84 gives
                    ' 72 and 60, ND 66 gives 66 and 60, and ND 48 gives 48 and 48.
                    If ND.Value > 72 Then
                        fgR(44, 3) = 72
                        fgR(44, 4) = 60
                    ElseIf (ND.Value > 60 And ND.Value <= 72) Then       ' nur Monate für esT und Ust begrenzt
                        fgR(44, 3) = ND.Value
                        fgR(44, 4) = 60
                    ElseIf ND.Value <= 60 Then
                        fgR(44, 3) = ND.Value
                        fgR(44, 4) = ND.Value
                    End If
                    '
                    ' Abschreibungen
                    ' AfA - iteriert
                    startdatum = CDate("01." & Combo9.Text & "." & combo6.Text)
                    ' The period runs from the first of the Combo9 month to the 28th of the
                    ' Combo10 month in year combo6. Kfz_Afa is called once with the income-tax
                    ' basis and months of column 3 and once with the VAT ones of column 4, and
                    ' gets the row 45 cell of the same column.
                    enddatum = CDate("28." & Combo10.Text & "." & combo6.Text)
                    Afa_Kfz_Berechnen.monatsletzter(enddatum)
                    Afa_Kfz_Berechnen.Kfz_Afa(fgR(43, 3), AK_Datum.Value, startdatum, enddatum, fgR(44, 3), fgR(45, 3), Afa_mo1)
                    Afa_Kfz_Berechnen.Kfz_Afa(fgR(43, 4), AK_Datum.Value, startdatum, enddatum, fgR(44, 4), fgR(45, 4), Afa_mo2)

                End If
                ' Rows 47 to 78 repeat the 1% layout, but with amounts from cost per kilometre, in
                ' the GuV, ESt and USt columns.
                fgR(47, 1) = "Gesamtkosten:"
                fgR(47, 2) = "GuV"
                fgR(47, 3) = "ESt"
                fgR(47, 4) = "Ust"
                '
                fgR(48, 1) = "Kfz-Kosten mit Vorsteuer"
                fgR(49, 1) = "Kfz-Kosten ohne Vorsteuer"
                fgR(50, 1) = "Abschreibung"
                fgR(51, 1) = "Gesamtkosten"
                fgR(52, 1) = "Gesamtkilometer"
                fgR(53, 1) = "Kosten/km in €"
                fgR(55, 1) = "Bemessungsgrundlage Ust:"
                fgR(56, 1) = "km Privatfahrten"
                fgR(57, 1) = "BMG: ="
                fgR(58, 1) = "USt auf Privatnutzung"
                '
                fgR(60, 1) = "Auswertung:"
                fgR(62, 1) = "a) Reine Privatfahrten"
                fgR(63, 1) = "   Fahrten Wohnung - Betrieb"
                fgR(64, 1) = "   ./. Entfernungspauschale"
                fgR(65, 1) = "b) n.abz. Betriebsausgaben"
                fgR(67, 1) = "c) Summe (a)+ (b)"
                fgR(68, 1) = "d) Kostendeckel"
                fgR(69, 1) = "e) Gewinnerhöhung = Minimum aus (c) und (d)"
                fgR(71, 1) = "Umsatzsteuer: (siehe oben)"
                '
                fgR(73, 1) = "Buchungssatz:"
                fgR(73, 2) = "Soll"
                fgR(73, 3) = "Haben"
                fgR(74, 1) = "Unentgeltliche Wertabgaben"
                fgR(75, 1) = "Entnahme sonstige Leistung (inkl.USt)"
                fgR(76, 1) = "Entnahme sonstige Leistung (ohne USt)"
                '
                fgR(78, 1) = "Außerbilanzielle Gewinnkorrektur"
                '
                fgR(48, 2) = Kosten_mVSt.Value          ' Kosten mVSt + AfA GuV
                ' Costs with input tax count in all three columns, while costs without input tax
                ' count for GuV and ESt only. AfA for GuV comes from the Afa field and for ESt and
                ' USt from row 45.
                fgR(48, 3) = Kosten_mVSt.Value          ' Kosten mVSt + AfA esT
                fgR(48, 4) = Kosten_mVSt.Value          ' Kosten mVSt + AfA Ust
                fgR(49, 2) = Kosten_oVSt.Value          ' Kosten ohne VSt GuV
                fgR(49, 3) = Kosten_oVSt.Value          ' Kosten ohne VSt esT
                fgR(49, 4) = 0                          ' Kosten ohne VSt Ust
                fgR(50, 2) = Afa.Value                  ' AfA GuV
                fgR(50, 3) = fgR(45, 3)                 ' Afa esT
                fgR(50, 4) = fgR(45, 4)                 ' AfA Ust

                ' Each column total feeds the cost per kilometre below; the GuV total also feeds
                ' the cap in row 68.
                fgR(51, 2) = fgR(48, 2) + fgR(49, 2) + fgR(50, 2)
                fgR(51, 3) = fgR(48, 3) + fgR(49, 3) + fgR(50, 3)
                fgR(51, 4) = fgR(48, 4) + fgR(49, 4) + fgR(50, 4)
                '
                fgR(52, 3) = km_Summe.Value
                ' Cost per kilometre is the column total over all kilometres, e.g. 9,000 / 30,000
                ' = 0.30.
                fgR(53, 3) = fgR(51, 3) / km_Summe.Value
                fgR(53, 4) = fgR(51, 4) / km_Summe.Value
                '
                fgR(56, 4) = km_Privat.Value
                fgR(57, 1) = "BMG = " & km_Privat.Text & " km * " & Format(fgR(53, 4), "##,##0.0000") & " €"
                ' The VAT base is private kilometres times the VAT cost per kilometre, e.g. 5,000
                ' × 0.28 = 1,400, giving 266 VAT at 0.19.
                fgR(57, 4) = fgR(53, 4) * km_Privat.Value
                fgR(58, 4) = ust * fgR(57, 4)
                runden(fgR(58, 4), 2)
                '
                fgR(62, 3) = km_Privat.Value * fgR(53, 3)
                runden(fgR(62, 3), 2)
                ' Private and home-to-work amounts use the income-tax cost per kilometre. The
                ' allowance in row 64 is computed as in row 4, and hi1 is clamped at zero only
                ' when combo5 index is 0.
                fgR(63, 3) = km_Wohnung.Value * fgR(53, 3)
                runden(fgR(63, 3), 2)
                fgR(64, 3) = N_Tage.Value * Entfernung.Value * EP.Value
                fgR(65, 3) = fgR(62, 3) - fgR(64, 3)
                hi1 = fgR(63, 3) - fgR(64, 3)
                If combo5.SelectedIndex = 0 Then
                    If hi1 < 0 Then hi1 = 0
                End If
                fgR(65, 3) = hi1
                runden(fgR(65, 3), 2)
                '
                fgR(67, 3) = fgR(62, 3) + fgR(65, 3)
                ' The cap is the GuV total less the allowance, and row 69 takes the smaller of
                ' rows 67 and 68, picking the cap on a tie.
                fgR(68, 3) = fgR(51, 2) - (N_Tage.Value * Entfernung.Value * EP.Value)
                If fgR(67, 3) < fgR(68, 3) Then
                    fgR(69, 3) = fgR(67, 3)
                Else
                    fgR(69, 3) = fgR(68, 3)
                End If
                '
                fgR(71, 3) = fgR(58, 4)                                        ' Ust
                runden(fgR(71, 3), 2)
                ' As above, only a positive row 65 counts as non-deductible expenses.
                If fgR(65, 3) > 0 Then
                    betriebsausgaben = fgR(65, 3)
                Else
                    betriebsausgaben = 0
                End If
                '
                fgR(74, 2) = fgR(69, 3) + fgR(71, 3) - betriebsausgaben
                '
                fgR(75, 3) = fgR(71, 3) * (100 + ust * 100) / (100 * ust)
                ' Same gross-up as for row 17, applied to the logbook VAT; row 76 is the
                ' withdrawal less that gross amount.
                runden(fgR(75, 3), 2)
                fgR(76, 3) = fgR(74, 2) - fgR(75, 3)
                runden(fgR(76, 3), 2)
                '
                fgR(78, 2) = betriebsausgaben

                'combo5.SelectedIndex=0: voller Abzug, Combo5.SelectedIndex=1:Gewinnerhöhung
                fgR(75, 1) = "Entnahme sonstige Leistung (inkl.USt : " & fgR(58, 4) & " € )"
                ' Same handling of the off-balance correction as for row 20, here for rows 74 to
                ' 78.
                If Combo7.SelectedIndex = 1 Then '  Außerbilanzielle Gewinnkorrektur
                    fgR(74, 2) = fgR(74, 2) + fgR(78, 2)
                    fgR(76, 3) = fgR(76, 3) + fgR(78, 2)
                    fgR(78, 2) = 0
                    fgR.Rows(78).Height = 0
                Else
                    fgR.Rows(78).Height = 20
                End If
                '
            End If
            '
            '=================================================================
            '
            grunddaten()
            ' Both helpers run only after a complete pass; selecting the hidden top-left cell
            ' leaves no visible result cell selected.
            einblenden()
            fgR.Select(0, 0, 0, 0)
        Catch ex As Exception
            ' Values written before the failure stay in the grid, and the message goes to TTs.
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

End Class
