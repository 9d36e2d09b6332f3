Public Class ClsData

    ''' <summary>
    ''' O n-ésimo dia útil (segunda a sexta) contado a partir de dtInicio, que conta como o
    ''' primeiro dia quando é útil. Ex.: a partir de 01/03/2024 (sexta), o quinto dia útil é 07/03/2024.
    ''' </summary>
    Public Function DiaUtil(ByVal dtInicio As Date, ByVal vnDias As Integer) As Date
        Dim dtDia As Date = dtInicio.Date
        Dim vnConta As Integer = 0
        Do
            If dtDia.DayOfWeek <> DayOfWeek.Saturday And dtDia.DayOfWeek <> DayOfWeek.Sunday Then
                vnConta += 1
                If vnConta >= vnDias Then Return dtDia
            End If
            dtDia = dtDia.AddDays(1)
        Loop
    End Function

End Class
