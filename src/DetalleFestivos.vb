Imports EnvioUnicoPT.WebServiceEnvioUnico
Public Class DetalleFestivos
    ''' <summary>
    ''' Producer code used in the WHERE clause. It must be set through EstablecerCodProductor before
    ''' the form loads, because Load builds the query from it.
    ''' </summary>
    Private CodProductor As String
    Private FiltroFecha As String
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub EstablecerCodProductor(ByVal Codigo As String)
        CodProductor = Codigo
    End Sub
    Public Sub EstablecerMes(ByVal Mes As String)
        ' Compared with TO_CHAR(FECHA_INICIO,'MMYYYY'), so the value must be a two-digit month
        ' followed by a four-digit year, with no separator.
        FiltroFecha = Mes
    End Sub
    Private Sub DetalleFestivos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarGridDetalleFestivos()
    End Sub
    Private Sub CargarGridDetalleFestivos()
        Dim WSHorarios As New WebService1SoapClient
        ' Duration is divided by 60 and truncated to two decimals, so 90 gives 1.5 and 100 gives
        ' 1.66. The amount is that figure times the hourly rate: 1.5 × 12 = 18. The left joins
        ' keep holidays that have no matching rate, and those rows get null activity, rate and
        ' amount. Single quotes are doubled so the values stay inside their SQL literals.
        Dim SqlDetalle As String = "SELECT T.CODIGO_PRODUCTOR,A.NOMBRE ACTIVIDAD,TO_CHAR(FA.FECHA_INICIO,'DD/MM/YYYY') FECHA,TRUNC(DURACION/60,2) DURACION,TA.PRECIO_HORA,
                    TRUNC(DURACION/60,2) * TA.PRECIO_HORA IMPORTE FROM HORARIOS.FESTIVO_ACTIVIDADES FA
                    INNER JOIN HORARIOS.TRABAJADOR T ON (T.TRABAJADOR_ID=FA.TRABAJADOR_ID)
                    LEFT JOIN HORARIOS.TRABAJADOR_ACTIVIDAD TA ON (T.TRABAJADOR_ID=TA.TRABAJADOR_ID AND FA.ACTIVIDAD_ID=TA.ACTIVIDAD_ID)
                    LEFT JOIN HORARIOS.ACTIVIDAD A ON (A.ACTIVIDAD_ID=TA.ACTIVIDAD_ID)
                    WHERE
                      TO_CHAR(FA.FECHA_INICIO,'MMYYYY')='" & Replace(FiltroFecha, "'", "''") & "' 
                      AND T.CODIGO_PRODUCTOR='" & Replace(CodProductor, "'", "''") & "'"
        Dim DtDetalle As DataTable = WSHorarios.ObtenerTabla(SqlDetalle, My.Settings.Password)
        ' Cleared first so a reload replaces the rows instead of adding duplicates.
        grid_PreciosPactados.Rows.Clear()
        For i = 0 To DtDetalle.Rows.Count - 1
            ' DBNull.ToString yields an empty string, so unmatched rates show as blank cells. The
            ' grid takes the date first, unlike the SELECT order.
            Dim row = New String() {DtDetalle.Rows(i).Item("FECHA"), DtDetalle.Rows(i).Item("ACTIVIDAD").ToString, DtDetalle.Rows(i).Item("DURACION").ToString, DtDetalle.Rows(i).Item("PRECIO_HORA").ToString, DtDetalle.Rows(i).Item("IMPORTE").ToString}
            grid_PreciosPactados.Rows.Add(row)
        Next
    End Sub
End Class
