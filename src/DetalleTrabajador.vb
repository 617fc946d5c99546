''' <summary>
''' Shows one worker's weekly hour records for one month and lets the user mark them as validated.
''' EstablecerTrabajador stores the worker code and month filter, then calls Actualizar. Actualizar
''' fetches the rows through the web service and fills the grid. It turns a row red when a
''' previously validated record's hours have since changed. Saving writes only the rows whose
''' checkbox was toggled, then reloads the grid.
''' </summary>
Public Class DetalleTrabajador
    Dim CodUsuario As Integer
    Dim CodInstalacion As Integer
    Dim CodProductor As String
    Dim FiltroFecha As String
    Dim PorcentajeJC As String

    Public Sub EstablecerUsuario(Usuario As Integer)
        CodUsuario = Usuario
    End Sub

    Public Sub EstablecerInstalacion(Instalacion As Integer)
        CodInstalacion = Instalacion
    End Sub

    ''' <summary>
    ''' Fecha must be in the query's MMYYYY form, month first, for example 03 followed by the
    ''' four-digit year.
    ''' </summary>
    Public Sub EstablecerTrabajador(Productor As String, Nombre As String, Fecha As String)
        CodProductor = Productor
        FiltroFecha = Fecha
        Actualizar()
    End Sub

    Public Sub EstablecerPorcentajeJC(Porcentaje As Double)
        PorcentajeJC = Porcentaje.ToString()
    End Sub

    Private Sub Actualizar()
        Dim WS1 As New WebServiceEnvioUnico.WebService1SoapClient

        Dim Query As String
        ' Quotes are doubled so the values stay inside their SQL literals. NVL counts missing hour
        ' columns as 0, and records totalling zero hours are dropped. A week is included if it
        ' starts or ends in the chosen month, so a week that crosses a month boundary appears
        ' under both months.
        Query = "" +
                    "SELECT I.CODINSTALACION,I.ALIAS CENTRO,H.CODIGO_PRODUCTOR,H.FECHA_INICIO,H.FECHA_FIN," +
                    "(NVL(HORAS_CONTRATO,0) + NVL(HORAS_INT1,0) + NVL(HORAS_INT2,0) + NVL(HORAS_INT3,0)) HORAS," +
                    " NVL(HORAS_EXTRA,0) HORAS_EXTRA FROM HORARIOS.TRABAJADOR_HORAS_SEMANALES H " +
                    "INNER JOIN INSTALACIONES I ON (H.CENTRO_ID=I.CODINSTALACION) " +
                    "WHERE  " +
                    " NOT H.CODIGO_PRODUCTOR IS NULL AND H.CODIGO_PRODUCTOR <> 0 AND " +
                    "H.CODIGO_PRODUCTOR = '" & Replace(CodProductor, "'", "''") & "' AND  " +
                    " NVL(HORAS_CONTRATO,0) + NVL(HORAS_INT1,0) + NVL(HORAS_INT2,0) + NVL(HORAS_INT3,0) > 0 " +
                    "And (TO_CHAR(H.FECHA_INICIO,'MMYYYY')='" & Replace(FiltroFecha, "'", "''") & "' OR TO_CHAR(H.FECHA_FIN,'MMYYYY')='" & Replace(FiltroFecha, "'", "''") & "') " +
                    "ORDER BY FECHA_INICIO"

        Dim tabla As DataTable = WS1.ObtenerTabla(Query, My.Settings.Password)
        WS1.Close()

        ' The grid must start empty so that grid row i lines up with table row i in the loop
        ' below.
        Grid_Datos.Rows.Clear()

        Dim HorasContrato As Double = 0
        Dim CodUsuarioVal = "0"
        Dim FechaValidacion = ""
        Dim HorasHorarios As Double = 0
        Dim ValidadoManual As Boolean

        For i = 0 To tabla.Rows.Count - 1
            ' The variables CodUsuarioVal, FechaValidacion and HorasHorarios are read after this
            ' call for the current record. A CodUsuarioVal of "0" means no validation has been
            ' stored.
            ObtenerDatosValidacionHorariosBD(tabla.Rows(i)("CODINSTALACION"), CodProductor, tabla.Rows(i)("FECHA_INICIO"), tabla.Rows(i)("FECHA_FIN"), CodUsuarioVal, FechaValidacion, HorasHorarios)
            Dim [error] As Boolean = False
            If CodUsuarioVal = "0" Then
                'Sin validar
                ValidadoManual = False
                CodUsuarioVal = ""
            Else
                ValidadoManual = True
                CodUsuarioVal = ObtenerNombreUsuarioBD(CodUsuarioVal)
                ' Existe un validado manual. Si las horas han cambiado hay que advertir con color rojo.
                If HorasHorarios <> tabla.Rows(i)("HORAS") Then
                    'Marcar error
                    ValidadoManual = False
                    ' For example, a record validated at 40 hours that now totals 38 is shown
                    ' unchecked and red, and the mismatch is reported to the database.
                    [error] = True
                    ErrorValidacionHorarioBD(tabla.Rows(i)("CODINSTALACION"), CodProductor, tabla.Rows(i)("FECHA_INICIO"), tabla.Rows(i)("FECHA_FIN"))
                End If
            End If

            ' The array order must match the grid's column order. ValidadoManual fills both
            ' checkbox columns.
            Dim texto() As String = {tabla.Rows(i)("CODINSTALACION"), CodProductor, tabla.Rows(i)("CENTRO"), tabla.Rows(i)("FECHA_INICIO"), tabla.Rows(i)("FECHA_FIN"), tabla.Rows(i)("HORAS").ToString, tabla.Rows(i)("HORAS_EXTRA").ToString, ValidadoManual, FechaValidacion, CodUsuarioVal, ValidadoManual}
            Grid_Datos.Rows.Add(texto)
            Grid_Datos.Rows(i).Cells("VALIDADO").Value = ValidadoManual
            ' VALIDADO_ANT keeps the loaded state so that saving can detect which checkboxes the
            ' user changed.
            Grid_Datos.Rows(i).Cells("VALIDADO_ANT").Value = ValidadoManual

            'Marcar error
            If [error] Then
                Grid_Datos.Rows(i).DefaultCellStyle.BackColor = Color.Red
            End If

            HorasContrato = HorasContrato + CDbl(tabla.Rows(i)("HORAS"))
        Next
    End Sub


    Private Sub cmd_Grabar_Click(sender As Object, e As EventArgs) Handles cmd_Grabar.Click
        For i = 0 To Grid_Datos.Rows.Count - 1
            ' Only toggled rows are written, and each is stamped with the current user's code in
            ' gnCODUSUARIO.
            If Grid_Datos.Rows(i).Cells("VALIDADO").Value <> Grid_Datos.Rows(i).Cells("VALIDADO_ANT").Value Then
                'Actualizar bbdd
                ActualizarValidadoPropuestaBD(Grid_Datos.Rows(i).Cells("CODIGO_PRODUCTOR").Value, Grid_Datos.Rows(i).Cells("CENTRO_ID").Value, Grid_Datos.Rows(i).Cells("FechaInicio").Value, Grid_Datos.Rows(i).Cells("FechaFin").Value, gnCODUSUARIO, Grid_Datos.Rows(i).Cells("HORAS").Value, Grid_Datos.Rows(i).Cells("VALIDADO").Value)
            End If
        Next
        MsgBox("Horarios Validados correctamente", MsgBoxStyle.OkCancel)
        ' Reloading resets VALIDADO_ANT to the saved state, so a second save does not write the
        ' same rows again.
        Actualizar()
    End Sub

End Class
