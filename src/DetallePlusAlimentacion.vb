Imports EnvioUnicoPT.WebServiceEnvioUnico

Public Class DetallePlusAlimentacion
    Private CodProductor As String
    ''' <summary>
    ''' Must use the same month format as the query's TO_CHAR(FECHA,'MMYYYY'), set via EstablecerMes
    ''' before the form loads.
    ''' </summary>
    Private FiltroFecha As String
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub EstablecerCodProductor(ByVal Codigo As String)
        CodProductor = Codigo
    End Sub
    Public Sub EstablecerMes(ByVal Mes As String)
        FiltroFecha = Mes
    End Sub
    Private Sub DetallePlusAlimentacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarGridPlusAlimentacion()
    End Sub
    Private Sub CargarGridPlusAlimentacion()
        Dim WSHorarios As New WebService1SoapClient
        ' Sums hours per producer per day and keeps only days above five hours. A day with 3 + 2.5
        ' = 5.5 hours is listed, while exactly 5 is not. The IN list holds just the one quoted
        ' code.
        Dim SqlDetalle As String = "SELECT CODIGO_PRODUCTOR,TO_CHAR(FECHA,'DD/MM/YYYY') FECHA, SUM(DURACION_HORAS) HORAS FROM HORARIOS.TRABAJADORES_HORARIOS
                    WHERE
                      CODIGO_PRODUCTOR IN ('" & Replace(CodProductor, "'", "''") & "')
                      AND TO_CHAR(FECHA,'MMYYYY')='" & Replace(FiltroFecha, "'", "''") & "'
                    GROUP BY CODIGO_PRODUCTOR,TO_CHAR(FECHA,'DD/MM/YYYY')
                    HAVING SUM(DURACION_HORAS) > 5"
        Dim DtDetalle As DataTable = WSHorarios.ObtenerTabla(SqlDetalle, My.Settings.Password)
        ' Cleared first so a reload does not stack duplicate rows.
        Grid_PlusAlimentacion.Rows.Clear()
        For i = 0 To DtDetalle.Rows.Count - 1
            ' Only the date and the day's total hours reach the grid. CODIGO_PRODUCTOR is selected
            ' but not displayed.
            Dim row = New String() {DtDetalle.Rows(i).Item("FECHA"), DtDetalle.Rows(i).Item("HORAS").ToString}
            Grid_PlusAlimentacion.Rows.Add(row)
        Next
    End Sub
End Class
