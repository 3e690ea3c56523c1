Module Afa_Kfz_Berechnen


    Public Sub Kfz_Afa(ByVal Afa_BgL As Double, ByVal AK_Datum As Date, ByVal Afa_Startdatum As Date, ByVal Bildat As Date, ByVal ND As Short, _
                       ByRef Afa As Double, ByRef Afa_mo As Short)
        Dim Zi As Integer
        Dim Dat1, Dat2 As Date
        'Startdatum Afa für Kfz ====== immer auf AK-Datum setzen
        Dat1 = AK_Datum
        ' The "dd.MM.yyyy" string only converts to a date under a culture that reads that format.
        Dat1 = "01." & DateAndTime.Month(Dat1) & "." & DateAndTime.Year(AK_Datum)
        ' Starting on the last day of the prior month counts the purchase month in full.
        Dat1 = DateAdd(DateInterval.Day, -1, Dat1) 'letzer Tag des Vormonats


        ' ################### Dat2 ( = Enddatum) #############################
        Dat2 = Bildat

        Dim Dat3 As Date = DateAdd(DateInterval.Month, ND, Dat1)
        If Dat3 <= Bildat Then Dat2 = Dat3
        ' Only a negative ND puts Dat3 before Dat1, so this check must follow the one above.
        If Dat3 < Dat1 Then Dat2 = Dat1
        '############ANFANGSDATUM AFA ------More Exact Day !!!!


        Afa_Startdatum = DateAdd(DateInterval.Day, -1, Afa_Startdatum)
        If Afa_Startdatum < Dat1 Then Afa_Startdatum = Dat1

        ZinstagePANGV(Afa_Startdatum, Dat2, Zi)
        If Zi < 0 Then Zi = 0
        ' Days become 30-day months, and assigning to Short rounds, so 45 days gives 2.
        Afa_mo = Zi / 30
        ' ND must not be zero. Example: 36000 over 72 months, after 12 months, gives 6000.
        Afa = Afa_BgL * Afa_mo / ND
        runden(Afa, 2)
    End Sub

    ''' <summary>
    ''' Yields this year's share: the total up to Bildat minus the total up to one year earlier.
    ''' </summary>
    Public Sub Kfz_Afa_Alt(ByVal Afa_BgL As Double, ByVal AK_Datum As Date, ByVal Bildat As Date, ByVal ND As Short, _
                 ByRef Afa As Double, ByRef Afa_mo As Short)
        Dim Afa1, Afa2 As Double
        Dim Zi, Zi1 As Integer
        Dim Dat1, Dat2, Dat3 As Date
        'Startdatum Afa für Kfz ====== immer auf AK-Datum setzen
        Dat1 = AK_Datum
        Dat1 = "01." & DateAndTime.Month(Dat1) & "." & DateAndTime.Year(AK_Datum)
        Dat1 = DateAdd(DateInterval.Day, -1, Dat1) 'letzer Tag des Vormonats


        ' ################### Dat2 ( = Enddatum) #############################
        Dat2 = Bildat
        Dat3 = DateAdd(DateInterval.Month, ND, Dat1)
        If Dat3 <= Bildat Then Dat2 = Dat3
        If Dat3 < Dat1 Then Dat2 = Dat1

        ZinstagePANGV(Dat1, Dat2, Zi)
        Afa_mo = Zi / 30 'Monate der AFA im 1. Jahr 
        Afa1 = Afa_BgL * Afa_mo / ND
        runden(Afa1, 2)

        '################################
        'aktueller Monat im 2. Jahr !!! 1-J-Verschiebung
        '################################
        Bildat = DateAdd(DateInterval.Year, -1, Bildat) '1 Jahr früher
        Dat2 = Bildat

        If Dat2 < Dat1 Then Dat2 = Dat1

        Dat3 = DateAdd(DateInterval.Month, ND, Dat1)
        If Dat3 <= Bildat Then Dat2 = Dat3
        If Dat3 < Dat1 Then Dat2 = Dat1

        ZinstagePANGV(Dat1, Dat2, Zi1)
        Dim Afa_mo_2 As Integer = Zi1 / 30
        Afa2 = Afa_BgL * Afa_mo_2 / ND
        runden(Afa2, 2)

        '########################################
        '  Unterschied in der AfA berücksichtigen
        '########################################
        Afa = Afa1 - Afa2
        runden(Afa, 2)
    End Sub
    ''' <summary>
    ''' If a step passes the largest Date, the error is shown and Dat1 keeps its value.
    ''' </summary>
    Public Sub monatsletzter(ByRef Dat1 As Date)
        Dim Dat2 As Date
        Dim Monat, Monat1 As Integer
        Try
            Dat2 = Dat1
            Monat = DateAndTime.Month(Dat1)
            Monat1 = Monat
            Do
                Dat2 = DateAdd(DateInterval.Day, 1, Dat2)
                Monat = DateAndTime.Month(Dat2)
            Loop Until (Monat <> Monat1)
            Dat1 = DateAdd(DateInterval.Day, -1, Dat2)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rundet wert auf die angegebene Zahl von Nachkommastellen, bei 5 von der Null weg (Euro-Beträge).
    ''' </summary>
    Public Sub runden(ByRef wert As Double, ByVal stellen As Integer)
        wert = Math.Round(CDec(wert), stellen, MidpointRounding.AwayFromZero)
    End Sub
    ''' <summary>
    ''' Zinstage von "von" bis "bis" nach der 30/360-Methode: jeder volle Monat zählt 30 Tage, der letzte
    ''' Tag eines Monats zählt als 30., so dass z.B. 28.02. bis 31.12. 300 Tage (10 Monate) ergibt.
    ''' </summary>
    Public Sub ZinstagePANGV(ByVal von As Date, ByVal bis As Date, ByRef tage As Integer)
        Dim Tag1 As Integer = DateAndTime.Day(von)
        Dim Tag2 As Integer = DateAndTime.Day(bis)
        If DateAndTime.Day(DateAdd(DateInterval.Day, 1, von)) = 1 Then Tag1 = 30
        If DateAndTime.Day(DateAdd(DateInterval.Day, 1, bis)) = 1 Then Tag2 = 30
        tage = (DateAndTime.Year(bis) - DateAndTime.Year(von)) * 360 + (DateAndTime.Month(bis) - DateAndTime.Month(von)) * 30 + Tag2 - Tag1
    End Sub
End Module
