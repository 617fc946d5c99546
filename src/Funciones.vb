''' <summary>
''' Converts dates to and from the text forms that other code passes around. One form is an Oracle
''' TO_DATE literal. Another is a month and year given as strings or taken from a Date, from which
''' the first and last day of that month are built. The third is a six-character filter holding a
''' two-digit month and a four-digit year. MismoMesAltaBaja builds that month-year text from two
''' dates and compares it with a filter, and ObtenerDiaInicial and ObtenerDiaFinal parse a filter
''' back into dates.
''' </summary>
Module Funciones
    Function ObtenerFechaOracle(ByVal Fecha As Date) As String

        ' A default Date (Nothing) becomes the bare SQL word NULL, so the result can stand
        ' unquoted in a statement either way.
        If Fecha = Nothing Then Return "NULL"

        Return "TO_DATE('" + Format(Fecha, "dd/MM/yyyy") + "','DD/MM/YYYY')"

    End Function

    Function ObtenerFinDeMes(ByVal Mes As String, ByVal Ano As String) As Date
        ' Takes the first of the month, adds a month and steps back one day. For example, Mes "02"
        ' and Ano "2024" give 29 Feb 2024. CDate reads the text in the current culture's date
        ' order.
        Return CDate("01/" + Mes + "/" + Ano).AddMonths(1).AddDays(-1)

    End Function
    Function ObtenerPrimerDiaMes(Fecha As Date) As Date
        Return CDate("01/" + Month(Fecha).ToString + "/" + Year(Fecha).ToString)
    End Function
    Function ObtenerUltimoDiaMes(Fecha As Date) As Date
        Dim aux As Date
        aux = CDate("01/" + Month(Fecha).ToString + "/" + Year(Fecha).ToString)
        aux = DateAdd(DateInterval.Month, 1, aux)
        aux = DateAdd(DateInterval.Day, -1, aux)
        Return aux
    End Function

    Public Function MismoMesAltaBaja(ByVal FecAlta As Date, ByVal Fecbaja As Date, ByVal FiltroFecha As String) As Boolean
        ' Builds month then year, for example 15/03/2024 gives "032024", the same layout
        ' ObtenerDiaInicial and ObtenerDiaFinal parse.
        Dim fecha_alta As String = FecAlta.ToString("MM") + FecAlta.ToString("yyyy")
        Dim fecha_baja As String = Fecbaja.ToString("MM") + Fecbaja.ToString("yyyy")
        If ((fecha_alta = FiltroFecha) And (fecha_baja = FiltroFecha)) Then Return True
        Return False
    End Function
    Public Function ObtenerDiaInicial(ByVal FiltroFecha As String) As DateTime
        Try
            Dim ano As Integer
            Dim mes As Integer
            ' Characters 0-1 hold the month and 2-5 hold the year. For example, "032024" gives 1
            ' Mar 2024. A string shorter than six characters, non-digits or month 13 throw and end
            ' in the Catch.
            mes = Convert.ToInt32(FiltroFecha.Substring(0, 2))
            ano = Convert.ToInt32(FiltroFecha.Substring(2, 4))
            Return New DateTime(ano, mes, 1)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine("Error en ObtenerDiaInicial: " + ex.Message)
            ' Nothing here is the default DateTime, not a null reference, so callers can't tell a
            ' failure from that date without comparing against it.
            Return Nothing
        End Try
    End Function
    Public Function ObtenerDiaFinal(ByVal FiltroFecha As String) As DateTime
        Try
            Dim ano As Integer
            Dim mes As Integer
            mes = Convert.ToInt32(FiltroFecha.Substring(0, 2))
            ano = Convert.ToInt32(FiltroFecha.Substring(2, 4))
            ' DaysInMonth handles leap years: "022023" gives 28 Feb 2023 and "022024" gives 29 Feb
            ' 2024.
            Return New DateTime(ano, mes, Date.DaysInMonth(ano, mes))
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine("Error en ObtenerDiaFinal: " + ex.Message)
            Return Nothing
        End Try
    End Function
End Module
