' Builds a label/value summary of the inputs in fgG, resets the form to defaults, restores
' cross-client settings from a saved grid at start-up, and connects the toolbar and menu commands
' for save, open, new, clipboard, help and web page. The shared flag datenänderung links these
' parts. The numeric Leave handler sets it when a value changes and calls Ausblenden to hide the
' result box and the output commands. Änderungscheck offers to save while the flag is set, and the
' New commands call leeren only once it is clear. Ausblenden and einblenden switch the same result
' box and four output commands off and on as a pair.
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices 'Für Sendkey
Imports System.IO
Imports System.Drawing.Printing

Imports C1.C1Excel
Imports C1.Win.C1Input


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the inputs into fgG as rows of caption and value. Column 1 holds the caption, column
    ''' 2 the value with its unit, and column 0 is hidden by zero width. i moves forward after each
    ''' entry, so an optional block takes rows only when its condition holds, and each later block
    ''' starts directly after the last row written.
    ''' </summary>
    Private Sub grunddaten()
        fgG.Clear()
        ' 50 rows is enough headroom: the 8 fixed rows plus at most 8 + 4 + 4 optional rows give
        ' 24, and the count is trimmed at the end.
        fgG.Rows.Count = 50
        fgG.Cols.Count = 3
        fgG.Cols(0).Width = 0
        fgG.Cols(1).Width = 300
        fgG.Cols(2).Width = 120
        fgG.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        i = 0

        ' Row 0 holds only the selected method text, with no value in column 2.
        fgG(i, 1) = combo4.Text 'BMF
        i = i + 1
        fgG(i, 1) = Label45.Text
        fgG(i, 2) = combo6.Text
        i = i + 1
        fgG(i, 1) = Label4.Text
        fgG(i, 2) = BLP.Text & " €"
        i = i + 1
        fgG(i, 1) = Label8.Text 'Nutz
        fgG(i, 2) = combo1.Text & " Monate"
        i = i + 1
        fgG(i, 1) = Label10.Text
        fgG(i, 2) = N_Tage.Text & " Tage"
        i = i + 1
        fgG(i, 1) = Label13.Text 'ent
        fgG(i, 2) = Entfernung.Text & " km"
        i = i + 1
        fgG(i, 1) = Label14.Text
        fgG(i, 2) = combo2.Text
        i = i + 1
        fgG(i, 1) = Label53.Text
        fgG(i, 2) = USt_pauschal.Text & " %"
        i = i + 1

        ' The cost block appears only while GroupBox2 is enabled. The checkbox line takes a row
        ' only when it is ticked, which moves every later row down by one.
        If GroupBox2.Enabled = True Then
            If CheckBox1.Checked = True Then
                fgG(i, 1) = CheckBox1.Text
                i = i + 1
            End If
            fgG(i, 1) = "Kosten für den Zeitraum von "
            ' Both ends of the period use combo6 as the year, so the text always shows a range
            ' within a single year.
            fgG(i, 2) = Combo9.Text & "/" & combo6.Text & " bis " & Combo10.Text & "/" & combo6.Text
            i = i + 1
            fgG(i, 1) = Label27.Text 'mVst
            fgG(i, 2) = Kosten_mVSt.Text & " €"
            i = i + 1
            fgG(i, 1) = Label25.Text 'oVst
            fgG(i, 2) = Kosten_oVSt.Text & " €"
            i = i + 1
            fgG(i, 1) = Label23.Text 'AfA
            fgG(i, 2) = Afa.Text & " €"
            i = i + 1
            fgG(i, 1) = Label6.Text 'Gesa
            fgG(i, 2) = Geskost.Text & " €"
            i = i + 1
            fgG(i, 1) = Label19.Text 'Bet
            fgG(i, 2) = combo3.Text
            i = i + 1
            fgG(i, 1) = Label33.Text 'ust%
            fgG(i, 2) = USt_Proz.Text & " %"
            i = i + 1
        End If

        ' The kilometre block and the acquisition block below are added only when their group is
        ' enabled and combo4 has index 2. With any other index they are left out even if the group
        ' is enabled.
        If Groupbox3.Enabled = True And combo4.SelectedIndex = 2 Then
            fgG(i, 1) = Label28.Text
            fgG(i, 2) = km_Betrieb.Text & " km"
            i = i + 1
            fgG(i, 1) = Label22.Text
            fgG(i, 2) = km_Privat.Text & " km"
            i = i + 1
            fgG(i, 1) = Label21.Text
            fgG(i, 2) = km_Wohnung.Text & " km"
            i = i + 1
            fgG(i, 1) = Label2.Text
            fgG(i, 2) = km_Summe.Text & " km"
            i = i + 1
        End If

        If GroupBox5.Enabled = True And combo4.SelectedIndex = 2 Then
            fgG(i, 1) = Label39.Text
            fgG(i, 2) = AK_Datum.Text
            i = i + 1
            fgG(i, 1) = Label40.Text
            fgG(i, 2) = AK.Text & " €"
            i = i + 1
            fgG(i, 1) = Label47.Text
            fgG(i, 2) = Vorst_AK.Text & " €"
            i = i + 1
            fgG(i, 1) = Label41.Text
            fgG(i, 2) = ND.Text & " Monate"
            i = i + 1
        End If
        ' i is the next free row, so the count becomes the rows used plus one. With only the 8
        ' fixed rows, i is 8 and the grid keeps 9 rows, the last one empty.
        fgG.Rows.Count = i + 1
    End Sub

    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        ' Moving focus first makes a field still being edited raise its Leave handler. Its value
        ' is then normalised and the change flag updated before speichern runs.
        EG.Focus()
        speichern()
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        öffnen()

        ' Hides the result box and output commands, so no earlier result stays visible next to the
        ' newly opened data.
        Ausblenden()
    End Sub

    ''' <summary>
    ''' Puts every input back to its default, clears the file name and the change flag, then
    ''' recalculates the derived fields from those defaults. An exception stops the reset at that
    ''' point, leaves the remaining fields as they were, and is shown in a message box.
    ''' </summary>
    Private Sub leeren()
        Try
            EG.Focus()
            Ausblenden()
            Me.Text = "Kfz-Rechner " & Programmname
            datenänderung = False
            Dateiname = ""
            combo4.SelectedIndex = 0 'BMF
            BLP.Value = 0 'Bruttolistenneupreis
            ' Index 11 selects the twelfth entry. Combo10 also gets index 11 while Combo9 gets 0,
            ' so the period runs from the first to the twelfth entry.
            combo1.SelectedIndex = 11 'Nutzungsmonate
            Combo9.SelectedIndex = 0
            Combo10.SelectedIndex = 11
            N_Tage.Value = 180 'Nutztage
            Entfernung.Value = 0 'Entfernung
            combo2.SelectedIndex = 0 'Vorsatz
            Kosten_mVSt.Value = 0
            Kosten_oVSt.Value = 0
            Afa.Value = 0
            combo3.SelectedIndex = 0 'Betriebssteuer
            km_Betrieb.Value = 0
            km_Privat.Value = 0
            km_Wohnung.Value = 0
            USt_Proz.Value = 50
            ' The start-year index is the current year minus 2007, for example 3 for three years
            ' later. It is clamped at 0, and an index past the end of combo6 throws and falls back
            ' to the first entry.
            Dim startjahr As Integer = Year(Today)
            startjahr = startjahr - 2007
            If startjahr < 0 Then startjahr = 0
            Try
                combo6.SelectedIndex = startjahr 'StartJAhr
            Catch
                combo6.SelectedIndex = 0
            End Try


            USt_pauschal.Value = 80

            AK_Datum.Value = Today
            AK.Value = 0
            Vorst_AK.Value = 0
            ND.Value = 72
            CheckBox1.Checked = False
            TabControl1.SelectedIndex = 0
            ' Recomputes the derived kilometre and cost fields so they match the defaults just
            ' set.
            Km_Wohnung_AS()
            Gesamtkilometer_Berechnen()

            GesKost_Rechnen()
            ' Clears the status field, so a message left by an earlier failed numeric entry does
            ' not remain after a reset.
            TTs.BackColor = System.Drawing.Color.Empty
            TTs.Text = ""

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form, makes sure the application data folder exists, and restores the settings
    ''' from fgVW's file. It then sets the tooltips and the help file and runs the validity check.
    ''' The outer Catch swallows any failure silently, so a problem here never shows a message.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' With KeyPreview on, the form receives key presses before the focused control does.
            KeyPreview = True

            leeren()
            ' File.Exists returns false for a directory, so Create is reached on every start.
            ' DirectoryInfo.Create does nothing when the folder already exists.
            If File.Exists(appdatapath) Then
            Else
                Dim myDirectory As New IO.DirectoryInfo(appdatapath)
                myDirectory.Create()
            End If

            Try
                ' The settings are read from column 2, rows 1 to 6, of the saved grid. If loading
                ' fails, for example because the file does not exist yet, or any assignment
                ' throws, control jumps to the Catch defaults.
                fgVW.LoadGrid(dateiVerwaltung, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                Umsatzsteuersatz.Value = fgVW(1, 2)
                combo5.SelectedIndex = CInt(fgVW(2, 2))
                EP.Value = fgVW(3, 2)
                Combo7.SelectedIndex = CInt(fgVW(4, 2))
                combo8.SelectedIndex = CInt(fgVW(5, 2))
                Combo11.SelectedIndex = CInt(fgVW(6, 2))
                ' These checks run after the assignments, so an empty cell is overridden with its
                ' default. An empty cell passed to CInt has already produced index 0.
                If fgVW(1, 2) = Nothing Then
                    Umsatzsteuersatz.Value = 19
                End If
                If fgVW(2, 2) = Nothing Then
                    combo5.SelectedIndex = 1
                End If
                If fgVW(3, 2) = Nothing Then
                    EP.Value = 0.3
                End If
                If fgVW(4, 2) = Nothing Then
                    Combo7.SelectedIndex = 0
                End If
                If fgVW(6, 2) = Nothing Then
                    Combo11.SelectedIndex = 0
                End If

            Catch
                ' These defaults apply when the file cannot be loaded or a cell cannot be
                ' converted. They are not the same as the empty-cell defaults above: Combo7 gets 1
                ' here and 0 there, and combo5 gets 0 here and 1 there.
                Combo7.SelectedIndex = 1
                combo8.SelectedIndex = 0
                Umsatzsteuersatz.Value = 19
                combo5.SelectedIndex = 0
                Combo11.SelectedIndex = 0
                EP.Value = 0.3
            End Try
            tooltip_Texte()

            ' The help file is looked up in the program's own folder, and HelpProvider1 uses it
            ' for F1 help.
            Me.HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Kfz_Nutzung.chm"

            ' After a fixed cutoff date the user must choose. No ends the program at once, and Yes
            ' opens the web page in the default browser and then ends it. End stops the
            ' application immediately, without the usual closing events.
            If Date.Today > "30.06.2016" Then
                reply = MsgBox("Die Programmversion ist ungültig. Prüfen Sie, ob ein Update existiert", MsgBoxStyle.YesNo, "Update prüfen ?")
                If reply = MsgBoxResult.No Then
                    End
                ElseIf reply = MsgBoxResult.Yes Then
                    Try
                        Process.Start("http://www.verlag.example")
                        End

                    Catch ex As Exception
                        ' If the browser cannot be started, End is skipped and the program keeps
                        ' running after the message.
                        MsgBox("Fehler: " & ex.Message)
                    End Try

                End If
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Sets the tooltip timing and attaches the explanatory texts to the input fields and groups,
    ''' with vbCr separating the lines of each text.
    ''' </summary>
    Private Sub tooltip_Texte()
        ' AutomaticDelay goes first because setting it also resets the other three delays. The
        ' lines after it then override those values.
        ToolTip1.AutomaticDelay = 0
        ' A pop delay of 32000 ms keeps the long multi-line texts readable. InitialDelay and
        ' ReshowDelay of 1 ms show them almost at once.
        ToolTip1.AutoPopDelay = 32000 '32 Sekunden
        ToolTip1.InitialDelay = 1    '0,001 Sekunden
        ToolTip1.ReshowDelay = 1      '0,001 Sekunden
        ToolTip1.SetToolTip(ND, "Geben Sie hier die AfA-Nutzungsdauer gem. AfA-Tabelle in Monaten ein." & vbCr & "Bei Neu-Kfz : 72 Monate" & vbCr & "Bei gebrauchten Kfz einen geringeren Zeitraum." & vbCr & "Die Nutzungsdauer beginnt mit dem Anschaffungsdatum und ist ausgehend vom Anschaffungsdatum einzugeben.")
        ToolTip1.SetToolTip(BLP, "Listenpreis im Zeitpunkt seiner Erstzulassung incl. Umsatzsteuer und zzgl. der Kosten für Sonderausstattung.")
        ToolTip1.SetToolTip(N_Tage, "Anzahl der Fahrten im Wirtschaftsjahr von der Wohnung zum Betrieb." & vbCr & "Wurde das Kfz nicht ganzjährig genutzt, bezieht sich die Anzahl der Fahrten auf den tatsächlichen Nutzungszeitraum.")
        ToolTip1.SetToolTip(Entfernung, "Die einfache Entfernung (Nur Hinfahrt ohne Rückfahrt) in km zwischen der Wohnung und dem Betrieb.")
        ToolTip1.SetToolTip(combo2, "Ja: Die Firma ist vorsteuerabzugsberechtigt." & vbCr & "Die Eingabe ist ggf. auch dann zu bejahen, wenn die Firma das Kfz ohne Vorsteuerabzug von einer Privatperson gekauft hat.")
        ToolTip1.SetToolTip(Kosten_mVSt, "Die Kosten, die zum Vorsteuerabzug berechtigen: z.B. Kraftstoff, Werkstattrechnungen." & vbCr & "Bei Firmen, die nicht vorsteuerabzugsberechtigt sind, ist dieses Eingabefeld gesperrt." & vbCr & vbCr & "Die Kosten beziehen sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(Kosten_oVSt, "Die Kosten, die keine Vorsteuern enthalten: z.B. Versicherungen, Kfz-Steuern." & vbCr & "Bei Firmen, die nicht zum Vorsteuerabzug berechtigt sind," & vbCr & "müssen hier alle laufenden Kosten mit Ausnahme der AfA erfasst werden." & vbCr & vbCr & "Die Kosten beziehen sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(Afa, "Die AfA gem. Buchhaltung (ohne Sonderabschreibungen). Sie ist maßgeblich bei der Berücksichtigung des Kostendeckels." & vbCr & "Bei der Fahrtenbuchmethode wird für die Ermittlung der Kosten je km" & vbCr & "die AfA für Ertragsteuerzwecke und Umsatzsteuerzwecke jeweils gesondert, selbständig berechnet." & vbCr & "Die Berechnung wird in der Ergebnisherleitung dargestellt." & vbCr & vbCr & "Die Angabe bezieht sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(USt_Proz, "Bei der 1%-Methode sind für den Fall, daß die Kostendeckelung greift," & vbCr & "mindestens 50% der mit Vorsteuern belasteten Kosten als Bemessungsgrundlage" & vbCr & "für die Berechnung der Umsatzsteuer anzusetzen." & vbCr & "gem. BMF-Schreiben gilt:" & vbCr & "Falls Sie keine geeigneten Unterlagen für eine sachgerechte Schätzung der Umsatzsteuerbemessungsgrundlage haben," & vbCr & "können Sie den privaten Nutzungsanteil mit 50% ansetzen," & vbCr & "soweit im Einzelfall keine besonderen Verhältnisse vorliegen, die eine andere Schätzung nahe legen.")
        ToolTip1.SetToolTip(km_Betrieb, "Die rein betrieblichen Fahrten (ohne die Fahrten Wohnung-Betrieb)" & vbCr & vbCr & "Die km beziehen sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(km_Privat, "Die rein privaten Fahrten (ohne die Fahrten Wohnung-Betrieb)" & vbCr & vbCr & "Die km beziehen sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(km_Wohnung, "Die km für Fahrten Wohnung-Betrieb werden rechnerisch ermittelt," & vbCr & "anhand der Daten, die für die 1%- Methode eingegeben wurden." & vbCr & vbCr & "Die km beziehen sich auf den eingegebenen Nutzungszeitraum in Monaten.")
        ToolTip1.SetToolTip(km_Summe, "Die Gesamtfahrleistung des Kfz im Wirtschaftsjahr wird rechnerisch ermittelt.")
        ToolTip1.SetToolTip(AK_Datum, "Anschaffungsdatum des Kfz. Die Angabe wird benötigt, um die Ertragsteuerlich und Umsatzsteuerlich massgebende AfA zu berechnen.")
        ToolTip1.SetToolTip(AK, "Die tatsächlichen Anschaffungskosten des Kfz. Die Angabe wird benötigt, um die ertragsteuerlich und umsatzsteuerlich maßgebende AfA zu berechnen.")
        ToolTip1.SetToolTip(Vorst_AK, "Vorsteuer auf Anschaffungsdatum des Kfz. Die Angabe wird benötigt, um die ertragsteuerlich und umsatzsteuerlich maßgebende AfA zu berechnen.")
        ToolTip1.SetToolTip(GroupBox5, "Die tatsächlichen Anschaffungsdaten des Kfz. Die Angabe wird benötigt, um die Ertragsteuerlich und Umsatzsteuerlich massgebende AfA zu berechnen.")
        ToolTip1.SetToolTip(Geskost, "Die Gesamtkosten werden rechnerisch ermittelt.")

        ToolTip1.SetToolTip(Combo7, "gesondert darstellen (Standard):" & vbCr & "Die nicht abzugsfähigen Betriebsausgaben werden gesondert angegeben." & vbCr & "Sie erhöhen den Gewinn außerbilanziell." & vbCr & vbCr & "Als Entnahme 0%:" & vbCr & "Die nicht abzugsfähigen Betriebsausgaben sind in den Entnahmen 0% enthalten" & vbCr & "und werden nicht gesondert dargestellt.")
        ToolTip1.SetToolTip(GroupBox4, "Mandantenübergreifende Berechnungseinstellungen.")

        ToolTip1.SetToolTip(combo5, "Die Differenz zwischen den Kosten für die Fahrten Wohnung/Arbeitsstätte ./. Entfernungspauschale" & vbCr & "stellt eine nicht abzugsfähige Betriebsausgabe dar." & vbCr & "Sie erhöht den Gewinn außerbilanziell." & vbCr & "Gem. EStR 4.12 S. 2 ist ein negativer Wert als zusätzliche Betriebsausgabe zu berücksichtigen!" & vbCr & "Standardeinstellung = Ja")
        ToolTip1.SetToolTip(EP, "Die Entfernungspauschale in €/km für die Fahrten Wohnung-Arbeitsstätte je Entfernungskilometer")
        ToolTip1.SetToolTip(combo8, "Die AfA-Bemessungsgrundlage für die Ermittlung der AfA als Kostenbestandteil bei der Fahrtenbuchmethode:" & vbCr & vbCr & "Bei unternehmerischer Nutzung sind die Nettoanschaffungskosten maßgebend.")

        ToolTip1.SetToolTip(Combo9, "Die nachfolgend eingegebenen Kosten, km-Angaben und Berechnungen beziehen sich auf das hier eingegebene Zeitintervall des Wirtschaftsjahres.")
        ToolTip1.SetToolTip(Combo10, "Die nachfolgend eingegebenen Kosten, km-Angaben und Berechnungen beziehen sich auf das hier eingegebene Zeitintervall des Wirtschaftsjahres.")
        ToolTip1.SetToolTip(Combo11, "Wenn mit dem PKW keine Privatfahrten zugelassen werden, außer den Fahrten Wohnung-Arbeitsstätte:" & vbCr & vbCr & "Keine 1% Versteuerung (Standard):" & vbCr & "Gem. BFH-Urteil vom 06.10.2011 VI R 56/10 findet keine 1% Besteuerung statt - nur 0,03% des Bruttolistenpreises je Entfernungskilometer" & vbCr & vbCr & "1% Besteuerung anwenden:" & vbCr & "Je Monat werden 1% des Bruttolistenneurpreises zuzüglich 0,03% je Entfernungskilometer angesetzt")
        ToolTip1.SetToolTip(USt_pauschal, "Bei der 1%-Methode wird pauschal zugrunde gelegt, daß der Anteil der mit Vorsteuer belasteten Kosten 80% beträgt." & vbCr & "Sie können gem. BFH umsatzsteuerlich einen abweichenden Wert zugrunde legen, sofern eine sachgerechte Schätzung vorliegt.")
    End Sub


    ''' <summary>
    ''' Hides the result box and disables print, PDF and Excel export, so output can't be taken from
    ''' results that no longer match the inputs. Errors are reported rather than passed on.
    ''' </summary>
    Private Sub Ausblenden()
        Try
            ErgBox.Visible = False
            ToolStripDrucken.Enabled = False
            DruckenToolStripMenuItem.Enabled = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False

            ErgBox.Visible = False
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Counterpart of Ausblenden: shows the result box and enables the same four output commands
    ''' again.
    ''' </summary>
    Private Sub einblenden()
        Try
            ErgBox.Visible = True
            ToolStripDrucken.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
            PDF_Export.Enabled = True
            ToolStripExcel.Enabled = True
            ErgBox.Visible = True
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Moving focus to the toolbar first commits any field still being edited, so the change flag
    ''' is current. Answering No discards the changes. A cancelled or failed save keeps the flag
    ''' set, and the callers then do not empty the form.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ToolStrip1.Focus()
            If datenänderung Then
                ' A YesNo box offers only two answers, and each has its own branch below.
                Dim msg = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & vbCr & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & vbCr & vbCr & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If msg = MsgBoxResult.No Then
                    datenänderung = False
                ElseIf msg = MsgBoxResult.Yes Then
                    speichern()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub


    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        ' Undo only removes the last character of the focused field. End moves the caret to the
        ' end, and Backspace deletes one character.
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")
    End Sub

    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        ' Home followed by Shift+End selects the whole current line, so the full field text is
        ' cut, not just the user's own selection.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(X)")
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        ' As with cut, the whole current line is selected first, so copying ignores any partial
        ' selection.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(C)")
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        ' Selecting the whole line first makes the pasted text replace the field content rather
        ' than being inserted at the caret.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(V)")
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' A simulated F1 makes HelpProvider1 open help for the focused control. The True argument
        ' waits until the keystroke has been processed.
        My.Computer.Keyboard.SendKeys("{F1}", True)
    End Sub

    ''' <summary>
    ''' One handler serves three menu items, and all of them open the same web page in the default
    ''' browser. A failure to start the browser is only reported.
    ''' </summary>
    Private Sub Verlagsseite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpressumToolStripMenuItem.Click, NutzungsbestimmungenToolStripMenuItem.Click, UpdatePrüfenToolStripMenuItem.Click
        Try
            Process.Start("http://www.verlag.example")
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form only if the flag is false after the check: nothing had changed, the user
    ''' answered No, or the save cleared it.
    ''' </summary>
    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Änderungscheck()
        If Not datenänderung Then leeren()
    End Sub

    ''' <summary>
    ''' Same logic as the toolbar button, so the menu and the toolbar behave the same way.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Änderungscheck()
        If Not datenänderung Then leeren()
    End Sub


    ''' <summary>
    ''' Shared Leave handler for the numeric fields. An empty field or old value becomes "0" so
    ''' CDbl does not throw.
    ''' </summary>
    Private Sub TextBox_Leave_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles USt_Proz.Leave, Afa.Leave, Kosten_oVSt.Leave, Kosten_mVSt.Leave, Entfernung.Leave, N_Tage.Leave, BLP.Leave, Umsatzsteuersatz.Leave, ND.Leave, AK.Leave, Vorst_AK.Leave, EP.Leave, USt_pauschal.Leave
        ' wertalt must already hold the field's text from before the edit. Values are compared as
        ' numbers, so 5 and 5,0 count as equal, and reformatting alone does not mark the data as
        ' changed.
        Try
            tb = sender
            If tb.Text = "" Then
                tb.Text = "0"
            End If
            If wertalt = "" Then wertalt = "0"
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ' A changed value hides the result box and output commands until the results are
                ' shown again.
                Ausblenden()
            End If
        Catch ex As Exception
            ' Text that CDbl cannot convert, such as letters, ends up here. The message goes to
            ' TTs instead of a message box, and the change flag stays as it was.
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
End Class
