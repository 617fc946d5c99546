''' <summary>
''' Form that lists, for one producer code and one month, the hours and cost per day and activity of
''' workers whose planned activities fall on days of unpaid absence. Both setters must be called
''' before the form is shown, because the Load handler reads both fields to build the query. The
''' query is sent through the web service, and grid_PreciosPactados is refilled from the returned
''' table.
''' </summary>
Public Class DetalleAusencias

    ''' <summary>
    ''' Matched with LIKE in the query, so % or _ in it act as wildcards; single quotes are doubled
    ''' before it is inserted.
    ''' </summary>
    Dim CodProductor As String
    ''' <summary>
    ''' Compared with TO_CHAR(P.FECHA,'MMYYYY'), so it must be the month followed by a four-digit
    ''' year, e.g. "032024" for March 2024; any other format matches no rows.
    ''' </summary>
    Dim FiltroFecha As String

    Public Sub EstablecerCodProductor(ByVal Codigo As String)
        Me.CodProductor = Codigo
    End Sub

    Public Sub EstablecerMes(ByVal Mes As String)
        Me.FiltroFecha = Mes
    End Sub

    Private Sub DetalleAusencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarGridDetalleAusencias()
    End Sub

    Private Sub CargarGridDetalleAusencias()
        Dim consulta As String
        Dim table As DataTable

        Dim WebService As New WebServiceEnvioUnico.WebService1SoapClient

        ' A planning row counts when the worker is in slot 1, 2, 5 or 6 and an unpaid-absence
        ' leave covers that day. The worker must not be on vacation that day, and the activity's
        ' hourly price must be above zero. Durations are summed per worker, day and activity and
        ' divided by 60; e.g. 90 and 60 give 2.5, shown as "2,5" because decimal points are
        ' replaced by commas.
        consulta = "   SELECT A.CENTRO_ID, TO_CHAR(TRUNC(P.FECHA),'DD/MM/YYYY') FECHA, T.TRABAJADOR_ID,T.CODIGO_PRODUCTOR_A3 CODIGO_PRODUCTOR, A.ACTIVIDAD_ID ACTIVIDAD_ID, A.NOMBRE ACTIVIDAD,REPLACE (to_char(TA.PRECIO_HORA), '.',',') PRECIO_HORA , 
                       REPLACE(TO_CHAR(SUM(P.DURACION)/60),'.' , ',') HORAS, REPLACE(TO_CHAR(TA.PRECIO_HORA*SUM(P.DURACION)/60), '.',',') TOTAL
                       FROM 
                            TRABAJADOR_ACTIVIDAD@HORARIOS TA, PLANIFICACION_SALA@HORARIOS P, CENTRO@HORARIOS C, TRABAJADOR@HORARIOS T, ACTIVIDAD@HORARIOS A
                       WHERE  C.CENTRO_ID = A.CENTRO_ID And
                       ( 
                         ( 
                           ((TA.TRABAJADOR_ID=P.TRABAJADOR1_ID) And (P.TRABAJADOR1_ID) IN (SELECT T.TRABAJADOR_ID FROM TRABAJADOR_BAJA2@HORARIOS B WHERE (B.MOTIVO Like '%AUSÊNCIA NÃO RETRIBUÍDA%') AND B.TRABAJADOR_ID = T.TRABAJADOR_ID AND TRUNC(P.FECHA) BETWEEN trunc(B.FECHA_INICIO) AND trunc(B.FECHA_FIN)))
                           Or 
                           ((TA.TRABAJADOR_ID = P.TRABAJADOR2_ID) And (P.TRABAJADOR2_ID) IN (SELECT T.TRABAJADOR_ID FROM TRABAJADOR_BAJA2@HORARIOS B WHERE (B.MOTIVO Like '%AUSÊNCIA NÃO RETRIBUÍDA%') AND B.TRABAJADOR_ID = T.TRABAJADOR_ID AND TRUNC(P.FECHA) BETWEEN trunc(B.FECHA_INICIO) AND trunc(B.FECHA_FIN)))                   
                           Or 
                           ((TA.TRABAJADOR_ID = P.TRABAJADOR5_ID) And (P.TRABAJADOR5_ID) IN (SELECT T.TRABAJADOR_ID FROM TRABAJADOR_BAJA2@HORARIOS B WHERE (B.MOTIVO Like '%AUSÊNCIA NÃO RETRIBUÍDA%') AND B.TRABAJADOR_ID = T.TRABAJADOR_ID AND TRUNC(P.FECHA) BETWEEN trunc(B.FECHA_INICIO) AND trunc(B.FECHA_FIN)))                   
                           Or 
                           ((TA.TRABAJADOR_ID = P.TRABAJADOR6_ID) And (P.TRABAJADOR6_ID) IN (SELECT T.TRABAJADOR_ID FROM TRABAJADOR_BAJA2@HORARIOS B WHERE (B.MOTIVO Like '%AUSÊNCIA NÃO RETRIBUÍDA%') AND B.TRABAJADOR_ID = T.TRABAJADOR_ID AND TRUNC(P.FECHA) BETWEEN trunc(B.FECHA_INICIO) AND trunc(B.FECHA_FIN)))                   )                    
                       )
                       And  T.TRABAJADOR_ID=TA.TRABAJADOR_ID
                       And P.ACTIVIDAD_ID = TA.ACTIVIDAD_ID And TO_CHAR(P.FECHA,'MMYYYY') = '" & Replace(FiltroFecha, "'", "''") & "' 
                       And TA.TRABAJADOR_ID  Not In (Select T.TRABAJADOR_ID FROM TRABAJADOR_VACACION@HORARIOS V1 WHERE T.TRABAJADOR_ID = V1.TRABAJADOR_ID And TRUNC(P.FECHA) BETWEEN  V1.FECHA_INICIO And V1.FECHA_FIN)
                       And  TA.ACTIVIDAD_ID = A.ACTIVIDAD_ID AND TA.PRECIO_HORA > 0 AND T.CODIGO_PRODUCTOR_A3 LIKE '" & Replace(CodProductor, "'", "''") & "'
                     GROUP BY A.CENTRO_ID,  trunc(P.FECHA), T.TRABAJADOR_ID, T.CODIGO_PRODUCTOR_A3, A.ACTIVIDAD_ID,A.NOMBRE, TA.PRECIO_HORA"

        ' The settings password is sent with the query text, and the result columns are read below
        ' by the aliases the query gives them.
        table = WebService.ObtenerTabla(consulta, My.Settings.Password)
        ' Clearing first stops rows from an earlier load from staying in the grid.
        grid_PreciosPactados.Rows.Clear()
        ' Five slots, indexes 0 to 4, one per grid column in the order date, activity, hours,
        ' price, total; the same array is refilled for each row.
        Dim celdas(4) As String


        ' An empty result leaves the grid with no rows.
        For i As Integer = 0 To table.Rows.Count - 1
            celdas(0) = table.Rows(i).Item("FECHA")
            celdas(1) = table.Rows(i).Item("ACTIVIDAD").ToString
            celdas(2) = table.Rows(i).Item("HORAS").ToString
            celdas(3) = table.Rows(i).Item("PRECIO_HORA").ToString
            celdas(4) = table.Rows(i).Item("TOTAL").ToString


            grid_PreciosPactados.Rows.Add(celdas)
        Next
    End Sub
End Class
