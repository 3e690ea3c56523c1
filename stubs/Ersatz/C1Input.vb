' Ersatz für C1.Win.C1Input (ComponentOne Input), das hier nicht zu haben ist: C1TextBox und
' C1DateEdit als TextBoxen, deren Value den Text im Datentyp des Felds liest und schreibt.
Imports System.ComponentModel
Imports System.Globalization

Namespace Global.C1.Win.C1Input

    ''' <summary>
    ''' Stands in for the input controls as plain TextBoxes: Value reads Text converted to DataType
    ''' with the current culture (numbers parsed as Double first), and writes Text after formatting
    ''' by DisplayFormat.FormatType, so a display format of Integer turns 1234.6 into "1235". An
    ''' empty or whitespace Text gives Nothing only when EmptyAsNull is set. BeginInit and EndInit
    ''' do nothing, and C1DateEdit is only such a box typed as Date.
    ''' </summary>
    Public Enum FormatTypeEnum
        DefaultFormat = 0
        [Integer] = 10
        ShortDate = 18
    End Enum

    <Flags()> Public Enum FormatInfoInheritFlags
        None = 0
    End Enum

    <Flags()> Public Enum NumericInputKeyFlags
        None = 0
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatTypeEnum
        Public Property Inherit As FormatInfoInheritFlags
    End Class

    Public Class ErrorInfo
        Public Property ShowErrorMessage As Boolean = True
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property DataType As Type = GetType(String)
        Public ReadOnly Property DisplayFormat As New FormatInfo()
        Public ReadOnly Property EditFormat As New FormatInfo()
        Public ReadOnly Property ErrorInfo As New ErrorInfo()
        Public Property EmptyAsNull As Boolean
        Public Property NumericInputKeys As NumericInputKeyFlags

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Der Text im Datentyp des Felds (Zahlen und Daten nach der aktuellen Kultur)
        Public Property Value As Object
            Get
                If Text.Trim() = "" AndAlso EmptyAsNull Then Return Nothing
                If DataType Is GetType(String) OrElse DataType Is GetType(Date) Then Return Convert.ChangeType(Text, DataType, CultureInfo.CurrentCulture)
                Return Convert.ChangeType(Double.Parse(Text, NumberStyles.Any, CultureInfo.CurrentCulture), DataType)
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse value.ToString() = "" Then
                    Text = ""
                    Return
                End If
                Dim wert As Object = Convert.ChangeType(value, DataType, CultureInfo.CurrentCulture)
                Select Case DisplayFormat.FormatType
                    Case FormatTypeEnum.Integer : Text = CDbl(wert).ToString("0")
                    Case FormatTypeEnum.ShortDate : Text = CDate(wert).ToString("d")
                    Case Else : Text = Convert.ToString(wert, CultureInfo.CurrentCulture)
                End Select
            End Set
        End Property
    End Class

    Public Class C1DateEdit
        Inherits C1TextBox

        Public Property AutoOpen As Boolean
        Public Property ImagePadding As Padding

        Public Sub New()
            DataType = GetType(Date)
        End Sub
    End Class
End Namespace
