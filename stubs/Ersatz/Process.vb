' Ersatz für System.Diagnostics.Process.Start(Dokument oder URL): Monos Shell-Ausführung findet hier
' xdg-open, startet es aber nie und meldet immer einen Fehler. Dieser Ersatz ruft xdg-open (den Öffner
' des Desktops, hier stubs/xdg-open) selbst auf, wartet auf sein Ende und meldet wie Mono einen
' Fehler, wenn es nicht mit 0 endet.
Imports System.ComponentModel

Public Class Process
    Public Shared Sub Start(fileName As String)
        Dim öffner As New ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False}
        Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(öffner)
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Win32Exception("xdg-open " & fileName & ": Rückgabewert " & p.ExitCode)
        End Using
    End Sub
End Class
