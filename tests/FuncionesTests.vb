''' <summary>
''' Tests the date helpers with these cases: February 2028 ends on the 29th because 2028 is a leap
''' year; a date or an "MMYYYY" filter gives the first or last day of its month; a date becomes an
''' Oracle TO_DATE literal, and Nothing becomes NULL; a filter that is too short or not numeric
''' gives Date.MinValue; MismoMesAltaBaja is true when both the hire and the leave date fall in
''' November 2026 and false when either falls outside it.
''' </summary>
Public Class FuncionesTests
    <Fact>
    Public Sub FechasDelMes()
        Assert.Equal(#2/29/2028#, ObtenerFinDeMes("02", "2028"))
        Assert.Equal(#11/1/2026#, ObtenerPrimerDiaMes(#11/17/2026#))
        Assert.Equal(#11/30/2026#, ObtenerUltimoDiaMes(#11/17/2026#))
        Assert.Equal(#11/1/2026#, ObtenerDiaInicial("112026"))
        Assert.Equal(#2/28/2027#, ObtenerDiaFinal("022027"))
        Assert.Equal("TO_DATE('05/03/2026','DD/MM/YYYY')", ObtenerFechaOracle(#3/5/2026#))
        Assert.Equal("NULL", ObtenerFechaOracle(Nothing))
    End Sub

    <Fact>
    Public Sub UnFiltroDeMesMalFormadoNoDaFecha()
        Assert.Equal(Date.MinValue, ObtenerDiaInicial("11"))
        Assert.Equal(Date.MinValue, ObtenerDiaFinal("AB2026"))
    End Sub

    <Fact>
    Public Sub AltaYBajaEnElMismoMes()
        Assert.True(MismoMesAltaBaja(#11/10/2026#, #11/20/2026#, "112026"))
        Assert.False(MismoMesAltaBaja(#10/10/2026#, #11/20/2026#, "112026"))
        Assert.False(MismoMesAltaBaja(#11/10/2026#, #12/31/2099#, "112026"))
    End Sub
End Class
