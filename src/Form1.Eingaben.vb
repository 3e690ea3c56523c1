' Input-change tracking, side calculations, plausibility checks, printing, Excel and PDF export,
' and program exit for the vehicle-cost form. GotFocus handlers store a field's old value in
' wertalt or comboindexalt, and the matching LostFocus or Leave handlers compare against it to set
' datenänderung and call Ausblenden. Kilometre and cost totals are recomputed whenever their input
' fields lose focus, and km_Preis is derived from both totals. datcheck runs the checks in a fixed
' order, stops at the first blocking error, and sets datok only when every blocking check passes.
' The exit handler uses datenänderung to decide whether to offer saving.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports C1.C1Pdf
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wenn GotFocus, dann merken wert
    Private Sub TextBox_lostfocus_Zahl(sender As Object, e As EventArgs) Handles USt_Proz.LostFocus, Afa.LostFocus, Kosten_oVSt.LostFocus, Kosten_mVSt.LostFocus, Entfernung.LostFocus, N_Tage.LostFocus, BLP.LostFocus, Umsatzsteuersatz.LostFocus, ND.LostFocus, AK.LostFocus, Vorst_AK.LostFocus, EP.LostFocus, USt_pauschal.LostFocus
        ' Runs after TextBox_gotfocus has stored the field's text in wertalt. The comparison is
        ' only meaningful if that handler ran first for the same control.
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = "0"
            If wertalt = "" Then wertalt = "0"
            ' Compared as numbers, so changing only the formatting of the same value does not
            ' count as a change. An empty field or old value was set to "0" above so CDbl does not
            ' fail on it.
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Shared by all numeric fields and AK_Datum. It records the text on entry so the LostFocus and
    ''' Leave handlers can tell whether the user changed anything.
    ''' </summary>
    Private Sub TextBox_gotfocus(sender As Object, e As EventArgs) Handles AK_Datum.GotFocus, USt_Proz.GotFocus, Afa.GotFocus, Kosten_oVSt.GotFocus, Kosten_mVSt.GotFocus, Entfernung.GotFocus, N_Tage.GotFocus, BLP.GotFocus, Umsatzsteuersatz.GotFocus, ND.GotFocus, AK.GotFocus, Vorst_AK.GotFocus, EP.GotFocus, USt_pauschal.GotFocus
            tb = CType(sender, TextBox)
            wertalt = tb.Text
    End Sub
    ''' <summary>
    ''' For the date field the old and new values are compared as text, not as numbers. Any
    ''' different spelling of the same date therefore also counts as a change.
    ''' </summary>
    Private Sub TextBox_Leave_Datum(sender As Object, e As EventArgs) Handles AK_Datum.Leave
        Try
            tb = CType(sender, TextBox)
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub
    ''' <summary>
    ''' This handler is attached to the same control as TextBox_Leave_Datum, so a change can set the
    ''' flag from either event. Setting datenänderung twice is harmless.
    ''' </summary>
    Private Sub TextBox_lostfocus_Datum(sender As Object, e As EventArgs) Handles AK_Datum.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' The selected index is remembered on entry. combo_leave compares against it, so merely
    ''' opening a combo without picking another entry does not flag a change.
    ''' </summary>
    Private Sub combo_gotfocus(sender As Object, e As EventArgs) Handles combo3.GotFocus, combo2.GotFocus, combo1.GotFocus, combo5.GotFocus
            tk = CType(sender, ComboBox)
            comboindexalt = tk.SelectedIndex
    End Sub
    Private Sub combo_leave(sender As Object, e As EventArgs) Handles combo3.Leave, combo2.Leave, combo1.Leave, combo5.Leave
        Try
            tk = CType(sender, ComboBox)
            If tk.SelectedIndex <> comboindexalt Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    Private Sub Berechnen_Click(sender As Object, e As EventArgs) Handles Berechnen.Click
        Try
            rechnen()
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Exports the result grid fgR to Excel_Speicherort. In the footer, &amp;L and &amp;R select
    ''' the left and right sections, &amp;D inserts the date, and &amp;P/&amp;N insert the page
    ''' number and page count.
    ''' </summary>
    Private Sub Exc_1()
        Try
            Druckformatierung()
            'Druckformatierung wirkt nicht.
            Fußzeile = "&L" & Dateiname & vbCr & Fußtext & vbCr & "&D&RSeite: &P/&N"
            Kopfzeile = docname
            ExcelExport1.Excel_Export(fgR, Excel_Speicherort, False)
            ' Collapses the grid selection to the top-left cell after export.
            fgR.Select(0, 0, 0, 0)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as Exc_1, but for the input grid fgG.
    ''' </summary>
    Private Sub Exc_2()
        Try
            Druckformatierung()
            'Druckformatierung wirkt nicht.
            Fußzeile = "&L" & Dateiname & vbCr & Fußtext & vbCr & "&D&RSeite: &P/&N"
            Kopfzeile = docname
            ExcelExport1.Excel_Export(fgG, Excel_Speicherort, False)
            fgG.Select(0, 0, 0, 0)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both print paths and both export paths call this first, so docname is always set before it
    ''' is used as the title or header.
    ''' </summary>
    Private Sub Druckformatierung()
        Try
            docname = "Kfz-Rechner"
            ' Format "d" gives the short date pattern of the current culture.
            Fußzeile = Fußtext & vbLf & Format(DateTime.Now, "d")
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Configures the grid's own print document and preview window, then prints fgR through the
    ''' preview. Kopfzeile is passed both as the document name and as the page header.
    ''' </summary>
    Private Sub drucken1()
        Try
            Dim pds As PrintDocument = fgR.PrintParameters.PrintDocument
            Dim prform As Form = fgR.PrintParameters.PrintPreviewDialog
            prform.Text = "Kfz-Rechner"
            prform.StartPosition = FormStartPosition.Manual
            prform.WindowState = FormWindowState.Maximized
            fgR.Select(0, 0, 0, 0)
            fgR.PrintParameters.HeaderFont = New Drawing.Font("Tahoma", 12, Drawing.FontStyle.Bold)
            With pds.DefaultPageSettings
                .Margins.Left = 50 ' (1 Inch = 100 *2,54 mm)
                .Margins.Bottom = 180 ' (1 Inch = 100 *2,54 mm)
                .Landscape = False
            End With
            Kopfzeile = docname
            fgR.PrintGrid(Kopfzeile, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Identical to drucken1 except that it prints the input grid fgG.
    ''' </summary>
    Private Sub drucken2()
        Try
            Dim pds1 As PrintDocument = fgG.PrintParameters.PrintDocument
            Dim prform1 As Form = fgG.PrintParameters.PrintPreviewDialog
            prform1.Text = "Kfz-Rechner"
            prform1.StartPosition = FormStartPosition.Manual
            prform1.WindowState = FormWindowState.Maximized
            fgG.Select(0, 0, 0, 0)
            fgG.PrintParameters.HeaderFont = New Drawing.Font("Tahoma", 12, Drawing.FontStyle.Bold)
            With pds1.DefaultPageSettings
                .Margins.Left = 50 ' (1 Inch = 100 *2,54 mm)
                .Margins.Bottom = 180 ' (1 Inch = 100 *2,54 mm)
                .Landscape = False
            End With
            Kopfzeile = docname
            fgG.PrintGrid(Kopfzeile, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub Drucken_Ergebnistableau_Click(sender As Object, e As EventArgs) Handles DruckenErgebnistableauToolStripMenuItem.Click, DruckenToolStripMenuItem.Click
        Druckformatierung()
        drucken1()
    End Sub
    Private Sub Drucken_Eingabedaten_Click(sender As Object, e As EventArgs) Handles DruckenEingabedatenToolStripMenuItem.Click
        Druckformatierung()
        drucken2()
    End Sub
    Private Sub Excel_Ergebnistableau_Click(sender As Object, e As EventArgs) Handles ExcelErgebnistableauToolStripMenuItem.Click
        Exc_1()
    End Sub
    Private Sub Excel_Eingabedaten_Click(sender As Object, e As EventArgs) Handles ExcelEingabedatenToolStripMenuItem.Click
        Exc_2()
    End Sub
    ''' <summary>
    ''' One handler serves both PDF menu items. The input grid fgG is the default, and the result
    ''' grid fgR is used only when the sender is the result-tableau item.
    ''' </summary>
    Private Sub Pdf_Export_Click(sender As Object, e As EventArgs) Handles PdfErgebnistableauToolStripMenuItem.Click, PdfEingabedatenToolStripMenuItem.Click
        Try
            Druckformatierung()
            Dim fg As C1FlexGrid = fgG
            If sender Is PdfErgebnistableauToolStripMenuItem Then fg = fgR
            Dim pdf As New FlexPdfCreator(fg, docname, Fußzeile)
            pdf.Save(0)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Focusing TabControl1 first moves focus away from the current field. Its LostFocus and Leave
    ''' handlers then run and can still set datenänderung before the flag is checked.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Dim res As Object
        TabControl1.Focus()
        If datenänderung = True Then
            res = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & vbCr & _
                         "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & vbCr & vbCr & _
                         "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
            ' Cancel keeps the program open, and No ends it without saving. After Yes, speichern
            ' runs and the program stays open, because End is not reached on that path.
            If res = vbCancel Then Exit Sub
            If res = vbNo Then End
            If res = vbYes Then speichern()
        Else
            End
        End If
    End Sub
    ''' <summary>
    ''' Turns Enter into a move to the next control in tab order. e.Handled stops the key from being
    ''' processed further.
    ''' </summary>
    Private Sub Form1_Keydown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ProcessTabKey(True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When checked, AfA is forced to 0 and its inputs are locked. GesKost_Rechnen then recomputes
    ''' Geskost without the AfA amount. Unchecking only re-enables the controls and leaves Afa at 0.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Try
            If CheckBox1.Checked = True Then
                Afa.Value = 0
                Afa.Enabled = False
                combo3.Enabled = False
                GroupBox5.Enabled = False
                GesKost_Rechnen()
            Else
                Afa.Enabled = True
                combo3.Enabled = True
                GroupBox5.Enabled = True
            End If
            ' This is set on every toggle, including a programmatic one, so any state change of
            ' the checkbox counts as unsaved.
            datenänderung = True
            Ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Only index 0 allows an input tax amount on the acquisition costs. Any other choice zeroes
    ''' Vorst_AK, so a stale value cannot remain in the calculation.
    ''' </summary>
    Private Sub combo3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo3.SelectedIndexChanged
        Try
            If combo3.SelectedIndex = 0 Then
                Vorst_AK.Enabled = True
            Else
                Vorst_AK.Value = 0
                Vorst_AK.Enabled = False
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 disables both group boxes, index 1 enables only GroupBox2, and index 2 enables both
    ''' and shows TabPage3. The TabCount tests stop a page from being removed or added twice.
    ''' </summary>
    Private Sub combo4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo4.SelectedIndexChanged
        Try
            ToolTip1.AutomaticDelay = 0
            ToolTip1.AutoPopDelay = 32000
            ToolTip1.InitialDelay = 1
            ToolTip1.ReshowDelay = 1

            If combo4.SelectedIndex = 0 Then
                GroupBox2.Enabled = False
                Groupbox3.Enabled = False
                If TabControl1.TabCount = 3 Then TabControl1.TabPages.Remove(TabPage3)
            ElseIf combo4.SelectedIndex = 1 Then
                GroupBox2.Enabled = True
                Groupbox3.Enabled = False
                If TabControl1.TabCount = 3 Then TabControl1.TabPages.Remove(TabPage3)
            ElseIf combo4.SelectedIndex = 2 Then
                GroupBox2.Enabled = True
                Groupbox3.Enabled = True
                ' TabPage2 is removed and added again after TabPage3, so the order becomes the
                ' remaining page, then TabPage3, then TabPage2. datcheck relies on this when it
                ' selects tab index 1.
                If TabControl1.TabCount = 2 Then
                    TabControl1.TabPages.Remove(TabPage2)
                    TabControl1.TabPages.Add(TabPage3)
                    TabControl1.TabPages.Add(TabPage2)
                End If
            End If
            ' Tooltip texts are refreshed after every mode change.
            tooltip_Texte()
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Hält den Kostenzeitraum passend zu den Nutzungsmonaten (Combo10 - Combo9 = combo1.SelectedIndex),
    ''' soweit er im Dezember endet.
    ''' </summary>
    Private Sub combo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo1.SelectedIndexChanged
        Try
            ' Example: Combo9 at index 3 and combo1 at index 5 set Combo10 to index 8. With Combo9
            ' at 8 and combo1 at 5 the sum is 13, so Combo10 is left unchanged, and datcheck will
            ' later report the mismatch.
            If Combo9.SelectedIndex + combo1.SelectedIndex <= 11 Then Combo10.SelectedIndex = Combo9.SelectedIndex + combo1.SelectedIndex
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo2.SelectedIndexChanged
        Try
            'Wenn Umsatzsteuerpflichtig dann Vorsteuer sonst keinen Vorsteuerabzug zulassen
            If combo2.SelectedIndex = 0 Then
                Kosten_mVSt.Enabled = True
                USt_Proz.Enabled = True
                combo3.Enabled = True
            Else
                ' The VAT-bearing cost and the VAT rate are zeroed and locked for a non-liable
                ' user.
                Kosten_mVSt.Value = 0
                Kosten_mVSt.Enabled = False
                USt_Proz.Value = 0
                USt_Proz.Enabled = False
                'Vorsteuerabzug nein
                combo3.SelectedIndex = 1
                combo3.Enabled = False
            End If

            ' Runs last so Geskost reflects the Kosten_mVSt value that may just have been cleared.
            GesKost_Rechnen()
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Empty fields are set to 0 first so the sums do not fail. The commute kilometres are days ×
    ''' distance × 2 for the round trip. Example: business 10000, private 2000, 200 days at 10 km
    ''' gives a total of 16000, with 62.5 % business and 12.5 % private.
    ''' </summary>
    Private Sub Gesamtkilometer_Berechnen()
        Try
            If km_Betrieb.Text = "" Then km_Betrieb.Value = 0
            If km_Privat.Text = "" Then km_Privat.Value = 0
            If N_Tage.Text = "" Then N_Tage.Value = 0
            If Entfernung.Text = "" Then Entfernung.Value = 0
            km_Summe.Value = km_Betrieb.Value + km_Privat.Value + (N_Tage.Value * Entfernung.Value * 2)
            If km_Summe.Value <> 0 Then
                Proz1.Value = 100 * (km_Betrieb.Value / km_Summe.Value)
                Proz2.Value = 100 * (km_Privat.Value / km_Summe.Value)
                ' Proz3 reads km_Wohnung, which is computed by Km_Wohnung_AS in a separate
                ' LostFocus handler. It is correct only if km_Wohnung is already up to date.
                Proz3.Value = 100 * (km_Wohnung.Value / km_Summe.Value)
            Else
                Proz1.Value = 0
                Proz2.Value = 0
                Proz3.Value = 0
            End If
            ' Proz4 is the total column and is fixed at 100.
            Proz4.Value = 100.0
            ' The inner Try ignores any error from the division, so a zero kilometre total leaves
            ' km_Preis at its previous value.
            Try
                km_Preis.Value = Geskost.Value / km_Summe.Value
            Catch
            End Try
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same round-trip formula as the total. Example: 200 days at 10 km gives 4000 km.
    ''' </summary>
    Private Sub Km_Wohnung_AS()
        Try
            If N_Tage.Text = "" Then N_Tage.Value = 0
            If Entfernung.Text = "" Then Entfernung.Value = 0
            km_Wohnung.Value = (N_Tage.Value * Entfernung.Value * 2)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Geskost is the sum of costs with input tax, costs without input tax, and AfA. km_Preis is
    ''' then recomputed from the current km_Summe, so the cost per kilometre follows cost edits as
    ''' well as kilometre edits.
    ''' </summary>
    Private Sub GesKost_Rechnen()
        Try
            If Kosten_mVSt.Text = "" Then Kosten_mVSt.Value = 0
            If Kosten_oVSt.Text = "" Then Kosten_oVSt.Value = 0
            If Afa.Text = "" Then Afa.Value = 0
            Geskost.Value = Kosten_mVSt.Value + Kosten_oVSt.Value + Afa.Value
            Try
                km_Preis.Value = Geskost.Value / km_Summe.Value
            Catch
            End Try

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Entfernung and N_Tage are also handled by TextBox_lostfocus_Zahl and Gesamt_Kilomerter, so
    ''' one LostFocus triggers change tracking, the commute kilometres and the totals.
    ''' </summary>
    Private Sub Wohnung_AS_Kilomerter_Berechnen(sender As Object, e As EventArgs) Handles Entfernung.LostFocus, N_Tage.LostFocus
        Km_Wohnung_AS()
    End Sub
    Private Sub Gesamt_Kilomerter(sender As Object, e As EventArgs) Handles Entfernung.LostFocus, N_Tage.LostFocus, combo1.Click, km_Privat.LostFocus, km_Betrieb.LostFocus
        Gesamtkilometer_Berechnen()
    End Sub
    Private Sub Gesamtkosten_berechnen(sender As Object, e As EventArgs) Handles Afa.LostFocus, Kosten_oVSt.LostFocus, Kosten_mVSt.LostFocus
        GesKost_Rechnen()
    End Sub

    ''' <summary>
    ''' datok starts false and becomes true only at the end. Each blocking check shows its message,
    ''' colours the field, switches to the relevant tab and exits. Each passing check clears the
    ''' message, so at most one error is visible at a time.
    ''' </summary>
    Private Sub datcheck()
        Try
            datok = False
            ' Each month allows at most 30 days. Example: combo1 at index 5 means 6 months, so
            ' more than 180 days is rejected.
            If (combo1.SelectedIndex + 1) * 30 < N_Tage.Value Then
                TabControl1.SelectedIndex = 0
                TTs.BackColor = Color.LightSalmon
                TTs.Text = "Die Anzahl der Tage ist im Vergleich zur Nutzungsdauer in Monaten zu groß."
                N_Tage.BackColor = Color.LightSalmon
                N_Tage.Focus()
                Exit Sub
            Else
                TTs.Text = ""
                TTs.BackColor = Color.Empty
                N_Tage.BackColor = Color.Empty
            End If

            'ND
            Dim Vgl As Short
            ' The month span Combo10 − Combo9 must equal the combo1 index, which is the relation
            ' combo1_SelectedIndexChanged tries to keep.
            Vgl = Combo10.SelectedIndex - Combo9.SelectedIndex
            If Vgl <> combo1.SelectedIndex Then
                TabControl1.SelectedIndex = 0
                TTs.BackColor = Color.LightSalmon
                TTs.Text = "Das Zeitintervall stimmt nicht überein mit der Anzahl der Monate bei den Angaben zu 1%-Methode"
                Combo10.BackColor = Color.LightSalmon
                Exit Sub
            Else
                TTs.Text = ""
                TTs.BackColor = Color.Empty
                Combo10.BackColor = Color.Empty
            End If

            ' Applies only when AfA is calculated in mode 2 and the acquisition year equals the
            ' year in combo6. Example: acquisition in month 5 with Combo9 at index 2 gives 3 < 5,
            ' so it is rejected.
            If CheckBox1.Checked = False And combo4.SelectedIndex = 2 And Year(AK_Datum.Value) = CInt(combo6.Text) And Combo9.SelectedIndex + 1 < Month(AK_Datum.Value) Then
                TabControl1.SelectedIndex = 0
                TTs.BackColor = Color.LightSalmon
                TTs.Text = "Der erste Monat darf nicht vor dem Anschaffungsdatum (=" & AK_Datum.Text & ") liegen !"
                Combo9.BackColor = Color.LightSalmon
                Exit Sub
            Else
                TTs.Text = ""
                TTs.BackColor = Color.Empty
                Combo9.BackColor = Color.Empty
            End If

            ' Modes 1 and 2 need a non-zero cost total. Mode 0 skips this check.
            If combo4.SelectedIndex > 0 Then
                If Geskost.Value = 0 Then
                    TabControl1.SelectedIndex = 0
                    TTs.BackColor = Color.LightSalmon
                    TTs.Text = "Sie müssen Kfz-Kosten eingeben !"
                    Exit Sub
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                End If
            End If


            ' These checks apply only in mode 2 without the AfA checkbox. Tab index 1 is then
            ' TabPage3 because of the reordering in combo4_SelectedIndexChanged.
            If combo4.SelectedIndex = 2 And CheckBox1.Checked = False Then
                If Year(AK_Datum.Value) > combo6.Text Then
                    TabControl1.SelectedIndex = 1
                    AK_Datum.BackColor = Color.LightSalmon
                    TTs.BackColor = Color.LightSalmon
                    TTs.Text = "Das Anschaffungsjahr darf nicht nach dem Ende des Wirtschaftsjahres liegen."
                    Exit Sub
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                    AK_Datum.BackColor = Color.Empty
                End If

                If ND.Value = 0 And AK.Value <> 0 Then
                    TabControl1.SelectedIndex = 1
                    AK.BackColor = Color.LightSalmon
                    TTs.BackColor = Color.LightSalmon
                    TTs.Text = "Sie haben AfA eingetragen und Anschaffungskosten von 0. Das ist nicht möglich."
                    Exit Sub
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                    AK.BackColor = Color.Empty
                End If

                If ND.Value = 0 And Afa.Value <> 0 Then
                    TabControl1.SelectedIndex = 1
                    ND.BackColor = Color.LightSalmon
                    TTs.BackColor = Color.LightSalmon
                    TTs.Text = "Geben Sie die AfA-Nutzungsdauer gem. AfA-Tabelle in Monaten ein." & vbCr & _
                               "Bei Neu-Kfz : 72 Monate" & vbCr & _
                               "Bei gebrauchten Kfz einen geringeren Zeitraum." & vbCr & _
                               "Die Nutzungsdauer beginnt mit dem Anschaffungsdatum und ist ausgehend vom Anschaffungsdatum einzugeben."
                    Exit Sub
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                    ND.BackColor = Color.Empty
                End If

                If km_Summe.Value = 0 Then
                    TabControl1.SelectedIndex = 1
                    TTs.BackColor = Color.LightSalmon
                    TTs.Text = "Sie müssen die Fahr-Kilometer eingeben."
                    Exit Sub
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                End If

                ' Business share plus commute share must exceed 50 %. This is only a yellow
                ' warning: it does not exit, so datok can still become true.
                If Proz1.Value + Proz3.Value <= 50 Then
                    TabControl1.SelectedIndex = 1
                    TTs.BackColor = Color.Yellow
                    TTs.Text = "Die betriebliche Nutzung liegt nicht über 50%. Die 1%-Methode ist unzulässig !"
                Else
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                End If
                'Nur wenn AfA berechnet wird
            End If

            'Auf doppelte Nutzungstage prüfen.
            If (combo1.SelectedIndex + 1) * 24 <= N_Tage.Value Then
                TabControl1.SelectedIndex = 0
                TTs.BackColor = Color.Yellow
                TTs.Text = ("Hinweis: Die Anzahl von " & N_Tage.Text & " Nutzungstagen ist für einen Zeitraum von " & combo1.Text & " Monaten relativ groß.")
            Else
                N_Tage.BackColor = Color.Empty
            End If
            datok = True
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
End Class
