' Ersatz für My.Computer.Keyboard.SendKeys aus Monos Visual-Basic-Laufzeit: dort kommt "{F1}" als
' Zeichen "p" im aktiven Feld an (0x70, der Tastencode von F1), und Mono fordert bei F1 keine Hilfe
' an. Dieser Ersatz fordert bei "{F1}" die Hilfe beim aktiven Steuerelement an; unbehandelt geht die
' Anfrage wie unter Windows an die Eltern bis zum Formular (HelpProvider). Andere Tasten gehen an
' SendKeys. Wird in das Programm übersetzt (My gehört zu dessen Assembly).
Imports System.Reflection

Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _tastatur As New Tastatur()

        Public Shadows ReadOnly Property Keyboard As Tastatur
            Get
                Return _tastatur
            End Get
        End Property
    End Class

    Friend Class Tastatur
        Private Shared ReadOnly HilfeAnfordern As MethodInfo = GetType(Control).GetMethod("OnHelpRequested", BindingFlags.Instance Or BindingFlags.NonPublic)

        Public Sub SendKeys(keys As String, wait As Boolean)
            If keys <> "{F1}" Then
                If wait Then System.Windows.Forms.SendKeys.SendWait(keys) Else System.Windows.Forms.SendKeys.Send(keys)
                Return
            End If
            Dim ziel As Control = Form.ActiveForm
            While TypeOf ziel Is ContainerControl AndAlso DirectCast(ziel, ContainerControl).ActiveControl IsNot Nothing
                ziel = DirectCast(ziel, ContainerControl).ActiveControl
            End While
            Dim anfrage As New HelpEventArgs(Control.MousePosition)
            While ziel IsNot Nothing AndAlso Not anfrage.Handled
                HilfeAnfordern.Invoke(ziel, {anfrage})
                ziel = ziel.Parent
            End While
        End Sub
    End Class
End Namespace
