Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Form1 ohne Load-Ereignis: so beginnen die Tests hinter der Ablaufprüfung in Form1_Load.
''' </summary>
Friend Class Prüfform
    Inherits Form1

    Protected Overrides Sub OnLoad(e As EventArgs)
    End Sub
End Class

Friend Module Bedienung
    Friend ReadOnly Öffnerprotokoll As String = If(Environment.GetEnvironmentVariable("XDG_OPEN_LOG"), "/tmp/xdg-open.log")

    ''' <summary>
    ''' Zeigt das Formular, setzt KeyPreview und die Grundeinstellungen wie beim ersten Start
    ''' (Form1_Load mit seinem Catch-Zweig) und klickt auf Neu.
    ''' </summary>
    Friend Function Formular() As Prüfform
        Directory.CreateDirectory(appdatapath)
        Dim f As New Prüfform()
        f.Show()
        f.KeyPreview = True
        f.Combo7.SelectedIndex = 1
        f.combo8.SelectedIndex = 0
        f.Umsatzsteuersatz.Value = 19
        f.combo5.SelectedIndex = 0
        f.Combo11.SelectedIndex = 0
        f.EP.Value = 0.3
        f.ToolStripButtonNeu.PerformClick()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Führt aktion aus und beantwortet das erste Fenster, das dabei aufgeht; gibt dessen Titel
    ''' zurück (Nothing, wenn keines aufging).
    ''' </summary>
    Friend Function Dialog(aktion As Action, antwort As Action(Of Form)) As String
        Dim titel As String = Nothing
        Dim vorher As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim neu As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) Not vorher.Contains(o) AndAlso o.Visible)
                               If neu Is Nothing OrElse titel IsNot Nothing Then Return
                               titel = neu.Text
                               t.Stop()
                               antwort(neu)
                           End Sub
        t.Start()
        Try
            aktion()
        Finally
            t.Dispose()
        End Try
        Return titel
    End Function

    ' Mono gibt dem Knopf "No" der Meldung DialogResult.Cancel: darum zählt die Beschriftung.
    Friend Function Knopf(ergebnis As DialogResult) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = ergebnis.ToString()).PerformClick()
    End Function

    ''' <summary>Trägt im Datei-Dialog den Pfad ein und bestätigt.</summary>
    Friend Function Datei(pfad As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = pfad
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>Tippt in ein Feld und verlässt es, wie ein Benutzer.</summary>
    Friend Sub Eingeben(feld As TextBox, text As String)
        feld.Focus()
        Application.DoEvents()
        feld.Text = text
        feld.FindForm().SelectNextControl(feld, True, True, True, True)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Gibt dem Fenster den Tastaturfokus wie ein Klick des Benutzers (unter Xvfb ohne Fenstermanager
    ''' wird sonst kein Fenster aktiv) und setzt ihn auf das Feld.
    ''' </summary>
    Friend Sub Fokus(feld As Control)
        Ausgabe("xdotool", "windowfocus --sync " & feld.FindForm().Handle.ToInt64())
        Warten()
        feld.Focus()
        Warten()
    End Sub

    Friend Sub Warten()
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>Berechnen; die Frage nach Privatfahrten (1%-Methode) wird mit Ja beantwortet.</summary>
    Friend Function Berechnen(f As Form1) As String
        Return Dialog(Sub() f.Berechnen.PerformClick(), Knopf(DialogResult.Yes))
    End Function

    ''' <summary>Startet ein Programm, wartet höchstens eine Minute auf sein Ende und gibt seine Ausgabe zurück.</summary>
    Friend Function Ausgabe(programm As String, argumente As String) As String
        Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(New ProcessStartInfo(programm, argumente) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text As String = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(60000), programm)
            Return text
        End Using
    End Function

    Friend Function Neue_Zeilen(vorher As Integer) As String()
        If Not File.Exists(Öffnerprotokoll) Then Return {}
        Return File.ReadAllLines(Öffnerprotokoll).Skip(vorher).ToArray()
    End Function

    Friend Function Protokollzeilen() As Integer
        Return If(File.Exists(Öffnerprotokoll), File.ReadAllLines(Öffnerprotokoll).Length, 0)
    End Function
End Module
