''' <summary>
''' Shows one producer's agreed hours and amounts for a single month in three grids: a per-row
''' detail, a total per activity and a total per day. Callers must set the producer code and the
''' month through the two setter methods before the load event, because each grid loader builds its
''' SQL from both fields. On load, each loader opens its own web service client, fetches a table,
''' closes the client, clears its grid and adds one row per result.
''' </summary>
Public Class DetallePactadosPT
    Private CodProductor As String
    ''' <summary>
    ''' Compared with the record date formatted as MMYYYY, so a value such as "032024" selects March
    ''' 2024.
    ''' </summary>
    Private FiltroFecha As String

    Public Sub EstablecerCodProductor(ByVal Codigo As String)
        CodProductor = Codigo
    End Sub

    Public Sub EstablecerMes(Mes As String)
        FiltroFecha = Mes
    End Sub

    Private Sub frmDetallePactados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarGridDetallePactados()
        CargarGridResumenActividades()
        CargarGridResumenDia()
    End Sub

    Private Sub CargarGridDetallePactados()
        Dim WS As New WebServiceEnvioUnico.WebService1SoapClient
        ' The left join keeps rows with no matching activity, and NVL then shows their raw
        ' ACTIVIDAD value. Doubling single quotes keeps input such as O'Brien inside the literal
        ' as O''Brien.
        Dim sCommand As String = "SELECT TO_CHAR(TRUNC(C.FECHA),'DD/MM/YYYY') FECHA,NVL(A.NOMBRE,C.ACTIVIDAD) ACTIVIDAD,HORAS,ROUND(TOTAL,2) IMPORTE FROM HORARIOS.CUADRO_PROMEDIOS_DETALLE C 
                   Left Join HORARIOS.ACTIVIDAD A On (A.ACTIVIDAD_ID=C.ACTIVIDAD_ID) 
                   WHERE 
                      CODIGO_PRODUCTOR ='" & Replace(Me.CodProductor, "'", "''") & "' AND TO_CHAR(CAST(C.FECHA AS TIMESTAMP),'MMYYYY')='" & Replace(Me.FiltroFecha, "'", "''") & "' 
                      AND (A.ACTIVIDAD_ID IS NULL OR A.ACTIVIDAD_ID NOT IN 
                          (SELECT ACTIVIDAD_ID FROM  HORARIOS.ACTIVIDAD WHERE CLAVE_INTERNA = 179742))
                   ORDER BY C.FECHA"

        Dim Data = WS.ObtenerTabla(sCommand, My.Settings.Password)
        WS.Close()
        ' Clearing first means a repeated load replaces the rows instead of appending to them.
        grid_PreciosPactados.Rows.Clear()

        For i As Integer = 0 To Data.Rows.Count - 1
            ' ToString turns database nulls into empty text.
            Dim row() As String = {CStr(Data.Rows(i)("FECHA")), Data.Rows(i)("ACTIVIDAD").ToString, Data.Rows(i)("HORAS").ToString, Data.Rows(i)("IMPORTE").ToString}
            grid_PreciosPactados.Rows.Add(row)
        Next
    End Sub

    Private Sub CargarGridResumenActividades()
        Dim WS As New WebServiceEnvioUnico.WebService1SoapClient

        ' The inner join drops rows without a matching activity, and this query has no exclusion
        ' subquery, so its totals can differ from the detail grid.
        Dim sCommand As String = "Select A.NOMBRE ACTIVIDAD, SUM(HORAS) HORAS, SUM(TOTAL) IMPORTE FROM HORARIOS.CUADRO_PROMEDIOS_DETALLE C INNER Join HORARIOS.ACTIVIDAD A ON (A.ACTIVIDAD_ID=C.ACTIVIDAD_ID) WHERE CODIGO_PRODUCTOR ='" & Replace(Me.CodProductor, "'", "''") & "' AND TO_CHAR(FECHA,'MMYYYY')='" & Replace(Me.FiltroFecha, "'", "''") & "' GROUP BY A.NOMBRE ORDER BY A.NOMBRE"

        Dim Data = WS.ObtenerTabla(sCommand, My.Settings.Password)
        WS.Close()
        grid_PactadosPorActividad.Rows.Clear()

        For i As Integer = 0 To Data.Rows.Count - 1
            Dim row() As String = {Data.Rows(i)("ACTIVIDAD").ToString, Data.Rows(i)("HORAS").ToString, Data.Rows(i)("IMPORTE").ToString}
            grid_PactadosPorActividad.Rows.Add(row)
        Next
    End Sub

    Private Sub CargarGridResumenDia()
        Dim WS As New WebServiceEnvioUnico.WebService1SoapClient
        Dim sCommand As String = "SELECT TRUNC(C.FECHA) FECHA, SUM(HORAS) HORAS,SUM(TOTAL) IMPORTE FROM HORARIOS.CUADRO_PROMEDIOS_DETALLE C LEFT Join HORARIOS.ACTIVIDAD A ON (A.ACTIVIDAD_ID=C.ACTIVIDAD_ID) WHERE CODIGO_PRODUCTOR ='" & Replace(Me.CodProductor, "'", "''") & "' AND TO_CHAR(FECHA,'MMYYYY')='" & Replace(Me.FiltroFecha, "'", "''") & "' GROUP BY TRUNC(C.FECHA) ORDER BY TRUNC(C.FECHA) "

        Dim Data = WS.ObtenerTabla(sCommand, My.Settings.Password)
        WS.Close()
        Grid_PactadosDia.Rows.Clear()
        For i As Integer = 0 To Data.Rows.Count - 1
            ' TRUNC leaves a midnight time, so CStr yields only the date.
            Dim row() As String = {CStr(Data.Rows(i)("FECHA")), Data.Rows(i)("HORAS").ToString, Data.Rows(i)("IMPORTE").ToString}
            Grid_PactadosDia.Rows.Add(row)
        Next
    End Sub

End Class
