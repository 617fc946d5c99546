Imports EnvioUnicoPT.WebServiceEnvioUnico
Imports System.Text
Imports System.IO

Module AccesoBD
    Public gnCODUSUARIO As Integer

    Public Sub EliminarDatosTablaEnvioUnico(ByVal FiltroFecha As String, ByVal CodInstalacion As Integer)
        Dim server As New WebService1SoapClient()
        Dim sql As String = "DELETE TRABAJADORES_ENVIO_UNICO WHERE CODINSTALACION=" & CodInstalacion & " AND TO_CHAR(FECHA,'MMYYYY')='" & TextoSQL(FiltroFecha) & "' AND (NUMPROPUESTA=0 OR NUMPROPUESTA IS NULL) "
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    ''' <summary>
    ''' The name is matched with LIKE and no wildcards are added, so it behaves as an exact match
    ''' unless the caller passes % or _ itself. The code comes back as text, not as an Integer.
    ''' </summary>
    Public Function ObtenerCodigoCentro(ByVal NombreCentro As String) As String
        Dim server As New WebService1SoapClient()
        Dim sql As String = "SELECT CODINSTALACION FROM INSTALACIONES WHERE ALIAS LIKE '" & TextoSQL(NombreCentro) & "'"
        Return server.DevolverString(sql, My.Settings.Password)
    End Function

    Public Sub ObtenerDepartamentosBD(ByRef Departamentos() As String)
        Dim server As New WebService1SoapClient()
        Dim sql As String = "SELECT NOMBRE FROM HORARIOS.DEPARTAMENTO WHERE DEPARTAMENTO_ID <> 0"
        ReDim Departamentos(0)
        Departamentos(0) = "Todos"
        Dim DT As DataTable = server.ObtenerTabla(sql, My.Settings.Password)
        For i As Integer = 0 To DT.Rows.Count - 1
            ReDim Preserve Departamentos(i + 1)
            Departamentos(i + 1) = DT.Rows(i).Item(0)
        Next
    End Sub

    ''' <summary>
    ''' Finds the contract line with the latest FECHA_INICIO that is strictly before FechaFin. The
    ''' correlated subquery takes MAX(FECHA_INICIO) per worker under the same bound, so a contract
    ''' starting on FechaFin itself is ignored. CDbl throws if the returned text is not numeric.
    ''' </summary>
    Public Function ObtenerHorasContrato(ByVal CodProductor As String, ByRef HorasJornadaCompleta As Double, ByVal FechaFin As Date) As Double
        Dim server As New WebService1SoapClient()
        Dim sql As String = "SELECT HORAS_SEMANALES FROM TRABAJADOR_LABORAL TL
                    INNER JOIN TRABAJADOR T ON (TL.TRABAJADOR_ID=T.TRABAJADOR_ID)
                    WHERE
                        FECHA_INICIO < " & Funciones.ObtenerFechaOracle(FechaFin) & " AND
                        T.CODIGO_PRODUCTOR='" & TextoSQL(CodProductor) & "' AND (T.TRABAJADOR_ID,FECHA_INICIO) IN 
                        (SELECT TRABAJADOR_ID, MAX(FECHA_INICIO) FROM TRABAJADOR_LABORAL WHERE TRABAJADOR_ID = T.TRABAJADOR_ID AND FECHA_INICIO < " & Funciones.ObtenerFechaOracle(FechaFin) & " GROUP BY TRABAJADOR_ID)"
        Return CDbl(server.DevolverString(sql, My.Settings.Password))
    End Function

    ''' <summary>
    ''' The DNI is wrapped in % on both sides, so a partial DNI can match several workers. Which row
    ''' the service returns in that case is not decided here.
    ''' </summary>
    Public Function ObtenerNombreTrabajadorBD(ByVal Dni As String) As String
        Dim server As New WebService1SoapClient()
        Return server.DevolverString("SELECT NOMBRE FROM HORARIOS.TRABAJADOR WHERE NIF LIKE '%" & TextoSQL(Dni) & "%' ", My.Settings.Password)
    End Function

    ''' <summary>
    ''' Only active validations are read, meaning ANULACION_VALIDACION IS NULL, and the dates must
    ''' equal the period exactly. Only the first row is used. When nothing matches, the ByRef
    ''' outputs get "0", "" and 0. That "0" is the same value ObtenerNombreUsuarioBD treats as "no
    ''' user".
    ''' </summary>
    Public Sub ObtenerDatosValidacionHorariosBD(ByVal CodInstalacion As Integer, ByVal CodProductor As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByRef UsuarioValidacion As String, ByRef FechaValidacion As String, ByRef HorasValidacion As Double)
        Dim server As New WebService1SoapClient()
        Dim sql As String = "SELECT CODUSUARIO,FECHA_VALIDACION,HORAS FROM HORARIOS.HORARIOS_VALIDADOS HV 
                    WHERE
                        CODINSTALACION = " & CodInstalacion & " AND
                        CODIGO_PRODUCTOR = '" & TextoSQL(CodProductor) & "' AND FECHA_INICIO =" & Funciones.ObtenerFechaOracle(FechaInicio) & " AND FECHA_FIN =" & Funciones.ObtenerFechaOracle(FechaFin) & " AND ANULACION_VALIDACION IS NULL"
        Dim DT As DataTable = server.ObtenerTabla(sql, My.Settings.Password)
        If DT.Rows.Count > 0 Then
            UsuarioValidacion = DT.Rows(0).Item("CODUSUARIO")
            FechaValidacion = DT.Rows(0).Item("FECHA_VALIDACION")
            ' Hours are rounded to two decimals, for example 7.456 becomes 7.46.
            HorasValidacion = Math.Round(CDbl(DT.Rows(0).Item("HORAS")), 2)
        Else
            UsuarioValidacion = "0"
            FechaValidacion = ""
            HorasValidacion = 0
        End If

    End Sub

    Public Function ObtenerNombreUsuarioBD(ByVal CodUsuario As String) As String
        Dim server As New WebService1SoapClient()
        ' And is used rather than AndAlso, so both tests always run. VB compares Nothing to "0" as
        ' an empty string, so this does not throw. Null, empty and "0" all return "" without
        ' calling the service.
        If Not String.IsNullOrEmpty(CodUsuario) And CodUsuario <> "0" Then
            Dim sql As String = "SELECT USUARIO FROM USUARIOS WHERE CODUSUARIO='" & TextoSQL(CodUsuario) & "'"
            Return server.DevolverString(sql, My.Settings.Password)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Validations are never deleted here; the active one is stamped with SYSDATE. Its own filter
    ''' then excludes the stamped row, so calling it twice changes nothing the second time.
    ''' ObtenerDatosValidacionHorariosBD stops seeing that row.
    ''' </summary>
    Public Sub ErrorValidacionHorarioBD(ByVal CodInstalacion As Integer, ByVal CodProductor As String, ByVal Fecha_Inicio As Date, ByVal Fecha_Fin As Date)
        Dim server As New WebService1SoapClient()
        Dim sql As String = "UPDATE HORARIOS.HORARIOS_VALIDADOS SET ANULACION_VALIDACION = SYSDATE 
                  WHERE
                    CODINSTALACION = " & CodInstalacion & " AND FECHA_INICIO = " & Funciones.ObtenerFechaOracle(Fecha_Inicio) & " AND 
                    FECHA_FIN =" & Funciones.ObtenerFechaOracle(Fecha_Fin) & " AND ANULACION_VALIDACION IS NULL AND CODIGO_PRODUCTOR ='" & TextoSQL(CodProductor) & "'"
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    ''' <summary>
    ''' With Validado True a new validation row is inserted. With False, the active row for the same
    ''' installation, worker and period gets its annulment date. This is the same effect as
    ''' ErrorValidacionHorarioBD, but CodInstalacion is quoted as text here.
    ''' </summary>
    Public Sub ActualizarValidadoPropuestaBD(ByVal CodProductor As String, ByVal CodInstalacion As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal CodUsuario As String, ByVal Horas As Double, ByVal Validado As Boolean)
        Dim server As New WebService1SoapClient()
        Dim sql As String
        If Validado Then
            ' Replace turns Horas into text using the current culture and swaps a comma for a dot.
            ' For example, 7,5 becomes "7.5", so Oracle reads the literal as a number.
            sql = "INSERT INTO HORARIOS.HORARIOS_VALIDADOS (CODINSTALACION,FECHA_INICIO,FECHA_FIN,CODIGO_PRODUCTOR,CODUSUARIO,HORAS) VALUES 
                  ('" & TextoSQL(CodInstalacion) & "'," & Funciones.ObtenerFechaOracle(FechaInicio) & "," & Funciones.ObtenerFechaOracle(FechaFin) & ",'" & TextoSQL(CodProductor) & "','" & TextoSQL(CodUsuario) & "'," & Replace(Horas, ",", ".") & ")"
        Else
            sql = "UPDATE HORARIOS.HORARIOS_VALIDADOS SET ANULACION_VALIDACION=SYSDATE WHERE CODINSTALACION = '" & TextoSQL(CodInstalacion) & "' AND CODIGO_PRODUCTOR='" & TextoSQL(CodProductor) & "' AND
                      ANULACION_VALIDACION IS NULL AND FECHA_INICIO = " & Funciones.ObtenerFechaOracle(FechaInicio) & " AND FECHA_FIN= " & Funciones.ObtenerFechaOracle(FechaFin)
        End If
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    Public Function ObtenerDNITrabajadorBD(ByVal CodProductor As String) As String
        Dim server As New WebService1SoapClient()
        Dim sql As String = "SELECT NIF FROM HORARIOS.TRABAJADOR WHERE CODIGO_PRODUCTOR_A3 = '" & TextoSQL(CodProductor) & "'"
        ' An empty code skips the query and returns the literal text "Error obteniendo nombre".
        ' Callers therefore receive that text instead of a NIF.
        If String.IsNullOrEmpty(CodProductor) Then
            Return "Error obteniendo nombre"
        Else
            Return server.DevolverString(sql, My.Settings.Password)
        End If
    End Function

    Public Function ObtenerNombreCentroBD(ByVal Instalacion As Integer) As String
        Dim server As New WebService1SoapClient()
        ' The installation name is read through the @REAL database link. The Integer is
        ' concatenated directly, without quotes.
        Dim sql As String = "SELECT NOMBRE FROM INSTALACIONES@REAL WHERE CODINSTALACION=" & Instalacion
        Return server.DevolverString(sql, My.Settings.Password)
    End Function

    ''' <summary>
    ''' mes and ano are joined and compared with TO_CHAR(...,'MMYYYY'). They must therefore be "03"
    ''' and "2024"; "3" and "2024" give "32024" and delete nothing. Payroll rows go first, then
    ''' absences, as two separate service calls.
    ''' </summary>
    Public Sub EliminarNominaPT(ByVal mes As String, ByVal ano As String, ByVal CodInstalacion As Integer)
        Dim server As New WebService1SoapClient()
        Dim sql As String = "DELETE NOMINAS_PT WHERE TO_CHAR(FECHA_REGISTRO,'MMYYYY')='" & TextoSQL(mes) & TextoSQL(ano) & "' AND CENTRO_ID=" & CodInstalacion
        server.InsercionUpdate(sql, My.Settings.Password)

        sql = "DELETE AUSENCIAS_PT WHERE TO_CHAR(FECHA_REGISTRO,'MMYYYY')='" & TextoSQL(mes) & TextoSQL(ano) & "' AND CODINSTALACION=" & CodInstalacion
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    Public Sub InsertarLineaNomina(ByVal CodProductor As String, ByVal FiltroFecha As String, ByVal CodigoRubrica As String, ByVal Cantidad As Double, ByVal ImporteTotal As Double, ByVal CodInstalacion As Integer)
        Dim server As New WebService1SoapClient()
        Dim sql As String
        ' FiltroFecha "032024" gives "01/03/2024". Every line is dated on the first day of its
        ' month.
        Dim Fecha As String = "01/" & Mid(FiltroFecha, 1, 2) & "/" & Mid(FiltroFecha, 3, 4)
        Fecha = "TO_DATE('" & TextoSQL(Fecha) & "','DD/MM/YYYY')"
        ' The unit value is the total divided by the quantity, rounded to two decimals; for
        ' example, 100 / 3 gives 33.33. A Cantidad of 0 does not throw with Double: it yields
        ' Infinity or NaN, and that text goes into the statement.
        Dim ImporteUnitario As Double = Math.Round(ImporteTotal / Cantidad, 2)
        ' Every Double goes through ToString and comma-to-dot replacement, so the SQL literal uses
        ' a dot whatever the regional settings are.
        sql = "INSERT INTO SIDECU1.NOMINAS_PT (CODIGO_PRODUCTOR, CODIGO_RUBRICA, FECHA_REGISTRO,CANTIDAD, VALOR_UNITARIO, RETRIBUCION,CENTRO_ID) 
                    VALUES ('" & TextoSQL(CodProductor) & "','" & TextoSQL(CodigoRubrica) & "'," & Fecha & "," & Cantidad.ToString.Replace(",", ".") & "," & ImporteUnitario.ToString.Replace(",", ".") & "," _
                    & ImporteTotal.ToString.Replace(",", ".") & "," & CodInstalacion & ")"
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    Public Sub InsertarAusenciasNomina(ByVal CodProductor As String, ByVal FiltroFecha As String, ByVal CodigoRubrica As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Cantidad As Double, ByVal Importe As Double, ByVal CodInstalacion As Integer)
        Dim server As New WebService1SoapClient()
        Dim sql As String
        Dim Fecha As String = "01/" & Mid(FiltroFecha, 1, 2) & "/" & Mid(FiltroFecha, 3, 4)
        Fecha = "TO_DATE('" & TextoSQL(Fecha) & "','DD/MM/YYYY')"
        ' The start and end keep hours and minutes but drop seconds. For example, 05/03/2024
        ' 14:30:45 is stored as 05/03/2024 14:30.
        Dim FI As String = "TO_DATE('" & FechaInicio.ToString("dd/MM/yyyy HH:mm") & "','DD/MM/YYYY HH24:MI')"
        Dim FF As String = "TO_DATE('" & FechaFin.ToString("dd/MM/yyyy HH:mm") & "','DD/MM/YYYY HH24:MI')"
        sql = "INSERT INTO SIDECU1.AUSENCIAS_PT (CODIGO_PRODUCTOR, CODIGO_RUBRICA, FECHA_REGISTRO, FECHA_INICIAL, FECHA_FINAL, Cantidad, IMPORTE,CODINSTALACION) 
                    VALUES('" & TextoSQL(CodProductor) & "','" & TextoSQL(CodigoRubrica) & "'," & Fecha & "," & FI & "," & FF & "," & Cantidad.ToString.Replace(",", ".") & "," _
                    & Importe.ToString.Replace(",", ".") & "," & CodInstalacion & ")"
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    ''' <summary>
    ''' Writes the month's absence rows for one installation as semicolon-separated lines under a
    ''' fixed header. The unit column is always "HORAS". The file goes to
    ''' c:\temp\Ausencias_&lt;installation&gt;_&lt;MMYYYY&gt;.csv, and the StreamWriter constructor
    ''' overwrites any existing file with that name.
    ''' </summary>
    Public Sub GenerarCSV_Ausencias(ByVal FiltroFecha As String, ByVal CodInstalacion As Integer)
        Dim server As New WebService1SoapClient()

        Dim sql As String = "SELECT * FROM SIDECU1.AUSENCIAS_PT WHERE TO_CHAR(FECHA_REGISTRO,'MMYYYY')='" & TextoSQL(FiltroFecha) & "' AND CODINSTALACION =" & CodInstalacion
        Dim DT As DataTable = server.ObtenerTabla(sql, My.Settings.Password)
        Dim sbLineaCSV As New StringBuilder()
        sbLineaCSV.AppendLine("Nº Empleado;Código Rubrica;Fecha registro;Unidad Medida;Fecha Inicial;Fecha Final;Cantidad Procesamiento;Retribuicion Periodo") ' Cabecera

        For i As Integer = 0 To DT.Rows.Count - 1
            Dim sLinea As String = DT.Rows(i).Item("CODIGO_PRODUCTOR").ToString & ";" &
                DT.Rows(i).Item("CODIGO_RUBRICA").ToString & ";" & CDate(DT.Rows(i).Item("FECHA_REGISTRO")).ToString("dd/MM/yyyy") & ";" &
                "HORAS" & ";" & CDate(DT.Rows(i).Item("FECHA_INICIAL")).ToString("dd/MM/yyyy HH:mm") & ";" &
                CDate(DT.Rows(i).Item("FECHA_FINAL")).ToString("dd/MM/yyyy HH:mm") & ";" & DT.Rows(i).Item("CANTIDAD") & ";" & DT.Rows(i).Item("IMPORTE")
            sbLineaCSV.AppendLine(sLinea)
        Next
        Dim nombreFichero As String = "Ausencias_" & CodInstalacion & "_" & FiltroFecha & ".csv"
        Dim ruta As String = "c:\temp\" & nombreFichero
        Dim File As New StreamWriter(ruta)
        ' WriteLine adds one more line break after the last AppendLine, so the file ends with an
        ' empty line.
        File.WriteLine(sbLineaCSV.ToString)
        File.Flush()
        File.Dispose()
    End Sub

    ''' <summary>
    ''' Deleting before inserting makes each call replace the worker's row for that installation and
    ''' month instead of adding a duplicate. FECHA is compared with LIKE against Mes, so a Mes
    ''' containing % would delete more than one month.
    ''' </summary>
    Public Sub InsertarEnvioUnicoPT(ByVal CodInstalacion As Integer, ByVal CodigoTrabajador As String, ByVal Propuesta As Long,
                                    ByVal Mes As String, ByVal Horas_contrato As Double, ByVal Vencimento As Double, ByVal Bonus As Double,
                                    ByVal HORAS_PT As Double, ByVal IMPORTE_PT As Double)
        Dim server As New WebService1SoapClient()
        Dim sql As String

        'borramos si ya existia el mes de este trabajador
        sql = "DELETE SIDECU1.TRABAJADORES_ENVIO_UNICO_PT 
                  WHERE 
                    CODINSTALACION = " & CodInstalacion & " AND FECHA LIKE '" & TextoSQL(Mes) & "' AND CODIGO_TRABAJADOR = '" & TextoSQL(CodigoTrabajador) & "'"
        server.InsercionUpdate(sql, My.Settings.Password)

        ' Horas_contrato is stored in HORAS_VENCIMENTO, and HORAS_PT and IMPORTE_PT are stored in
        ' the COMISSIONES columns.
        sql = "INSERT INTO SIDECU1.TRABAJADORES_ENVIO_UNICO_PT (CODINSTALACION, FECHA, CODIGO_TRABAJADOR,HORAS_VENCIMENTO, IMPORTE_VENCIMENTO, IMPORTE_BONUS, 
                  HORAS_COMISSIONES, IMPORTE_COMISSIONES) 
                  VALUES (" & CodInstalacion & ",'" & TextoSQL(Mes) & "','" & TextoSQL(CodigoTrabajador) & "' ," & convertirpuntoycoma(Horas_contrato) & " ," & convertirpuntoycoma(Vencimento) & ",
                  " & convertirpuntoycoma(Bonus) & "," & convertirpuntoycoma(HORAS_PT) & " ," & convertirpuntoycoma(IMPORTE_PT) & ")"
        server.InsercionUpdate(sql, My.Settings.Password)
    End Sub

    ''' <summary>
    ''' Uses the same comma-to-dot swap as the other inserts, so numbers keep a dot in SQL under a
    ''' comma culture.
    ''' </summary>
    Private Function convertirpuntoycoma(Numero As Double) As String
        Return Numero.ToString.Replace(",", ".")
    End Function

    ''' <summary>
    ''' Each selected vacation period is clipped to the month and counted inclusively. For example,
    ''' with MesAno "032024", the period 28/02 to 05/03 gives GREATEST(28/02, 01/03) = 01/03 and
    ''' LEAST(05/03, 31/03) = 05/03, which is 5 days. Only periods that start or end inside the
    ''' month are selected. NVL returns 0 when none match.
    ''' </summary>
    Public Function ObtenerDiasVacaciones(CodigoTrabajador As String, MesAno As String) As Integer
        Dim server As New WebService1SoapClient()

        Dim sql As String = "SELECT 
                    --T.CODIGO_PRODUCTOR_A3, 
                    --GREATEST(FECHA_INICIO, TRUNC(FECHA_INICIO, 'MM')) AS FECHA_INICIO_AJUSTADA,
                    --LEAST(FECHA_FIN, LAST_DAY(FECHA_INICIO)) AS FECHA_FIN_AJUSTADA,
                    NVL(SUM(CAST(LEAST(CAST(FECHA_FIN AS DATE), LAST_DAY(TO_DATE('" & TextoSQL(MesAno) & "', 'MMYYYY'))) - GREATEST(CAST(FECHA_INICIO AS DATE), TO_DATE('" & TextoSQL(MesAno) & "', 'MMYYYY')) + 1 AS NUMBER)), 0) AS DIAS
                    FROM  HORARIOS.TRABAJADOR_VACACION TV 
                    INNER JOIN HORARIOS.TRABAJADOR T ON (T.TRABAJADOR_ID = TV.TRABAJADOR_ID)
                    WHERE 
                      (TO_CHAR(FECHA_INICIO, 'MMYYYY') = '" & TextoSQL(MesAno) & "' OR TO_CHAR(FECHA_FIN, 'MMYYYY') = '" & TextoSQL(MesAno) & "')
                      AND T.CODIGO_PRODUCTOR_A3 LIKE '" & TextoSQL(CodigoTrabajador) & "'"

        ' CInt rounds the summed day count to an Integer.
        Return CInt(server.DevolverString(sql, My.Settings.Password))

    End Function

    ''' <summary>
    ''' Doubles every single quote so the value stays inside its SQL string literal; for example,
    ''' O'Brien becomes O''Brien. Every text value concatenated into a quoted literal in this module
    ''' passes through here first.
    ''' </summary>
    Private Function TextoSQL(Valor As String) As String
        Return Replace(Valor, "'", "''")
    End Function
End Module
