' Saves the calculator's inputs to a .Kfz file and loads them back, through the grid EG. On save,
' speichern or speichernunter first calls Eingabedaten, which copies each input control into
' column 2 of a fixed EG row (rows 1–23) and fgVW row (rows 1–6). EG is then written as a binary
' file. öffnen does the reverse: it loads EG, writes the same rows back into the controls and
' recalculates the results. The flag datenänderung marks unsaved input; it is cleared after a
' successful save or load and checked when the form closes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub SpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernToolStripMenuItem.Click

        speichern()

    End Sub
    Private Sub SpeichernUnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernUnterToolStripMenuItem.Click

        speichernunter()

    End Sub
    Private Sub speichern()
        Try
            ' An empty Dateiname means no file has been saved or opened yet in this session, so
            ' the path is chosen through the Save As dialog.
            If Dateiname <> "" Then
                Eingabedaten()
                ' Overwrites the last saved or opened file without asking.
                SaveFileDialog1.FileName = Dateiname
                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                datenänderung = False
            Else
                ' Clears the name so the dialog does not suggest a stale path.
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub
    Private Sub speichernunter()
        Try
            Eingabedaten()
            SaveFileDialog1.Filter = "(*.Kfz)|*.Kfz"

            ' On cancel, nothing is written, datenänderung stays set and abbruch tells callers the
            ' save was abandoned.
            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                ' Remembering the path lets later speichern calls write here directly without the
                ' dialog.
                Dateiname = SaveFileDialog1.FileName
                Me.Text = "Kfz-Rechner " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
            Else
                abbruch = True
                Exit Sub
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub
    Private Sub Form1_formclosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If datenänderung = True Then
            Dim antwort As Object = MsgBox _
             ("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." + vbCr +
              "Wir empfehlen Ihnen Ihre Eingaben zu speichern." + vbCr + vbCr +
              "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")

            ' Cancel keeps the form open and leaves the inputs untouched.
            If antwort = MsgBoxResult.Cancel Then e.Cancel = True
            ' No stops the whole program at once through End, and discards the unsaved input.
            If antwort = MsgBoxResult.No Then
                End
            End If
            If antwort = MsgBoxResult.Yes Then
                speichern()
                ' A cancelled or failed save leaves datenänderung set, so the form stays open.
                If datenänderung Then e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The row numbers form the file layout, and öffnen reads the same rows. A new field needs the
    ''' same row index in both methods. Combos are stored as SelectedIndex, so reordering their
    ''' items changes the meaning of saved files.
    ''' </summary>
    Private Sub Eingabedaten()
        Try

            EG(1, 2) = BLP.Value
            EG(2, 2) = combo1.SelectedIndex
            EG(3, 2) = N_Tage.Value
            EG(4, 2) = Entfernung.Value
            EG(5, 2) = combo2.SelectedIndex
            EG(6, 2) = Kosten_mVSt.Value
            EG(7, 2) = Kosten_oVSt.Value
            EG(8, 2) = Afa.Value
            EG(9, 2) = combo3.SelectedIndex
            EG(10, 2) = km_Betrieb.Value
            EG(11, 2) = km_Privat.Value
            EG(12, 2) = km_Wohnung.Value
            EG(13, 2) = USt_Proz.Value
            EG(14, 2) = combo4.SelectedIndex
            EG(15, 2) = combo6.SelectedIndex
            EG(16, 2) = AK_Datum.Text
            EG(17, 2) = AK.Value
            EG(18, 2) = ND.Value
            EG(19, 2) = CheckBox1.Checked
            EG(20, 2) = Vorst_AK.Value
            EG(21, 2) = Combo9.SelectedIndex
            EG(22, 2) = Combo10.SelectedIndex
            EG(23, 2) = USt_pauschal.Value


            ' The fgVW values do not go into the .Kfz file; fgVW is written to its own file
            ' dateiVerwaltung on every save.
            fgVW(1, 2) = Umsatzsteuersatz.Value
            fgVW(2, 2) = combo5.SelectedIndex
            fgVW(3, 2) = EP.Value
            fgVW(4, 2) = Combo7.SelectedIndex
            fgVW(5, 2) = combo8.SelectedIndex
            fgVW(6, 2) = Combo11.SelectedIndex
            fgVW.SaveGrid(dateiVerwaltung, FileFormatEnum.Binary, FileFlags.AsDisplayed)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub

    Private Sub öffnen()
        EG.Focus()

        Try
            Me.KeyPreview = True

            ' The filter only restricts what the dialog shows, so the extension is checked again
            ' below.
            OpenFileDialog1.Filter = "(*.Kfz)|*.Kfz"
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                Dim neu As Object = OpenFileDialog1.FileName 'Wert aus dem Pfad zuweisen.
                ' Takes the last four characters. For example, "Auto.KFZ" gives ".KFZ", which
                ' LCase turns into ".kfz" and accepts.
                neu = Mid(neu, Len(neu) - 3, 4) 'Dateiendung herausfinden.

                If LCase(neu) <> ".kfz" Then ' Nur Dateien mit dieser Endung lassen wir zu.
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .Kfz sind zulässig."
                    TTs.BackColor = Color.LightSalmon
                    Exit Sub
                End If
                TTs.BackColor = Nothing

                ' Loads the file into EG. Controls are only filled from the rows after the load
                ' succeeds; a load error jumps to the Catch, and the controls keep their old
                ' values.
                EG.LoadGrid(OpenFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                Dateiname = OpenFileDialog1.FileName
                Me.Text = "Kfz-Rechner " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname


                BLP.Value = EG(1, 2)
                ' CInt also takes the -1 of a combo saved without a selection, which loads as no
                ' selection.
                combo1.SelectedIndex = CInt(EG(2, 2))
                N_Tage.Value = EG(3, 2)
                Entfernung.Value = EG(4, 2)
                combo2.SelectedIndex = CInt(EG(5, 2))
                Kosten_mVSt.Value = EG(6, 2)
                Kosten_oVSt.Value = EG(7, 2)
                Afa.Value = EG(8, 2)
                combo3.SelectedIndex = CInt(EG(9, 2))
                km_Betrieb.Value = EG(10, 2)
                km_Privat.Value = EG(11, 2)
                km_Wohnung.Value = EG(12, 2)
                USt_Proz.Value = EG(13, 2)
                combo4.SelectedIndex = CInt(EG(14, 2))
                combo6.SelectedIndex = CInt(EG(15, 2))
                AK_Datum.Value = EG(16, 2)
                AK.Value = EG(17, 2)
                ND.Value = EG(18, 2)
                CheckBox1.Checked = EG(19, 2)
                Vorst_AK.Value = EG(20, 2)
                Combo9.SelectedIndex = CInt(EG(21, 2))
                Combo10.SelectedIndex = CInt(EG(22, 2))
                ' A file with no value in row 23 gets the default of 80.
                If (EG(23, 2) <> Nothing) Then USt_pauschal.Value = EG(23, 2) Else USt_pauschal.Value = 80
                ' Cleared only after every control is filled, so the loaded state counts as saved.
                datenänderung = False

                ' The derived values are recomputed from the loaded inputs instead of being read
                ' from the file.
                Km_Wohnung_AS()
                Gesamtkilometer_Berechnen()

                GesKost_Rechnen()
                ' Returns to the first tab so the loaded inputs are shown.
                TabControl1.SelectedIndex = 0
            End If


        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
        Me.KeyPreview = True
    End Sub


End Class
