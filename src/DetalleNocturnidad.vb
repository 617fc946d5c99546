Imports EnvioUnicoPT.WebServiceEnvioUnico
Public Class DetalleNocturnidad
    ''' <summary>
    ''' Producer code and month filter are read only when the form loads, so both setters must be
    ''' called before the form is shown.
    ''' </summary>
    Private CodProductor As String
    Private FiltroFecha As String
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub EstablecerCodProductor(ByVal Codigo As String)
        CodProductor = Codigo
    End Sub
    ''' <summary>
    ''' The value is matched against TO_CHAR(FECHA,'MMYYYY'), which means a two-digit month followed
    ''' by a four-digit year.
    ''' </summary>
    Public Sub EstablecerMes(ByVal MesyAno As String)
        FiltroFecha = MesyAno
    End Sub
    Private Sub DetalleNocturnidad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarGridDetalleNocturnidad()
    End Sub
    Private Sub CargarGridDetalleNocturnidad()
        Dim WSHorarios As New WebService1SoapClient
        ' Grouping by every selected column removes duplicate rows, so each date, installation
        ' alias and hours combination appears once. Hours are not summed.
        Dim SqlDetalle As String = "SELECT TO_CHAR(TRUNC(N.FECHA),'DD/MM/YYYY') FECHA,I.ALIAS,HORAS FROM HORAS_NOCTURNIDAD_DETALLE@HORARIOS N
                    INNER JOIN TRABAJADOR@HORARIOS T ON (T.TRABAJADOR_ID=N.TRABAJADOR_ID)
                    INNER JOIN INSTALACIONES I ON (I.CODINSTALACION=T.CENTRO_ID)
                    WHERE
                        N.CODIGO_PRODUCTOR='" & Replace(CodProductor, "'", "''") & "' AND TO_CHAR(FECHA,'MMYYYY')='" & Replace(FiltroFecha, "'", "''") & "'
                    GROUP BY TO_CHAR(TRUNC(N.FECHA),'DD/MM/YYYY'),I.ALIAS,HORAS
                    ORDER BY FECHA"
        Dim DtDetalle As DataTable = WSHorarios.ObtenerTabla(SqlDetalle, My.Settings.Password)
        ' The client is closed right after its single call, since the results are already held in
        ' the DataTable.
        WSHorarios.Close()
        Grid_Datos.Rows.Clear()
        For i = 0 To DtDetalle.Rows.Count - 1
            ' The grid shows the alias first, then the date and the hours, which differs from the
            ' SELECT column order.
            Dim row = New String() {DtDetalle.Rows(i).Item("ALIAS"), DtDetalle.Rows(i).Item("FECHA"), DtDetalle.Rows(i).Item("HORAS").ToString}
            Grid_Datos.Rows.Add(row)
        Next
    End Sub
End Class
