' Stand-in for the company's SOAP web service: the operations that EnvioUnicoPT calls, on the PostgreSQL stand-in
' of its Oracle database. The program's SQL is run as it comes, after the few rewrites PostgreSQL needs.
Imports System.Configuration
Imports System.Globalization
Imports System.ServiceModel
Imports System.Text.RegularExpressions
Imports Npgsql

<ServiceContract(Name:="WebService1Soap", Namespace:="http://tempuri.org/")>
Public Interface WebService1Soap
    <OperationContract(Action:="http://tempuri.org/ObtenerTabla"), XmlSerializerFormat(SupportFaults:=True)>
    Function ObtenerTabla(Consulta As String, Pass As String) As DataTable

    <OperationContract(Action:="http://tempuri.org/DevolverString"), XmlSerializerFormat(SupportFaults:=True)>
    Function DevolverString(Consulta As String, Pass As String) As String

    <OperationContract(Action:="http://tempuri.org/InsercionUpdate"), XmlSerializerFormat(SupportFaults:=True)>
    Function InsercionUpdate(Consulta As String, Pass As String) As String

    <OperationContract(Action:="http://tempuri.org/consultarUsuario"), XmlSerializerFormat(SupportFaults:=True)>
    Function consultarUsuario(CodInstalacion As Integer, ByRef nombre As String, ByRef contraseña As String, ByRef Usuario As Integer, Pass As String) As Boolean

    <OperationContract(Action:="http://tempuri.org/CargarInstalacionesPT"), XmlSerializerFormat(SupportFaults:=True)>
    Function CargarInstalacionesPT(CodUsuario As Integer, Pass As String) As String()

    <OperationContract(Action:="http://tempuri.org/ActualizarDelGestorHorarios"), XmlSerializerFormat(SupportFaults:=True)>
    Function ActualizarDelGestorHorarios(Mes As String, Ano As String, Instalacion As Integer, CodUsuario As Integer, Pass As String) As String

    <OperationContract(Action:="http://tempuri.org/CargarGridPactadosPT"), XmlSerializerFormat(SupportFaults:=True)>
    Function CargarGridPactadosPT(FiltroFecha As String, FiltroCentro As String, Pass As String) As DataTable

    <OperationContract(Action:="http://tempuri.org/CargarHorasExtraPT"), XmlSerializerFormat(SupportFaults:=True)>
    Function CargarHorasExtraPT(FiltroFecha As String, FiltroCentro As String, Pass As String) As DataTable
End Interface

<ServiceBehavior(IncludeExceptionDetailInFaults:=True)>
Public Class Servicio
    Implements WebService1Soap

    Private Shared ReadOnly Cultura As New CultureInfo("es-ES")

    Public Function ObtenerTabla(Consulta As String, Pass As String) As DataTable Implements WebService1Soap.ObtenerTabla
        Return Consultar(AdaptarSql(Consulta), Pass)
    End Function

    Public Function DevolverString(Consulta As String, Pass As String) As String Implements WebService1Soap.DevolverString
        Dim Tabla As DataTable = Consultar(AdaptarSql(Consulta), Pass)
        If Tabla.Rows.Count = 0 OrElse IsDBNull(Tabla.Rows(0)(0)) Then Return Nothing
        Return Convert.ToString(Tabla.Rows(0)(0), Cultura)
    End Function

    Public Function InsercionUpdate(Consulta As String, Pass As String) As String Implements WebService1Soap.InsercionUpdate
        Return Ejecutar(AdaptarSql(Consulta), Pass).ToString()
    End Function

    Public Function consultarUsuario(CodInstalacion As Integer, ByRef nombre As String, ByRef contraseña As String, ByRef Usuario As Integer, Pass As String) As Boolean Implements WebService1Soap.consultarUsuario
        Dim Tabla As DataTable = Consultar("SELECT codusuario FROM sidecu1.usuarios WHERE usuario = @nombre AND contrasena = @clave", Pass,
                                           New NpgsqlParameter("nombre", If(nombre, "")), New NpgsqlParameter("clave", If(contraseña, "")))
        If Tabla.Rows.Count = 0 Then Return False
        Usuario = CInt(Tabla.Rows(0)(0))
        Return True
    End Function

    Public Function CargarInstalacionesPT(CodUsuario As Integer, Pass As String) As String() Implements WebService1Soap.CargarInstalacionesPT
        Dim Tabla As DataTable = Consultar("SELECT i.alias FROM sidecu1.instalaciones i JOIN sidecu1.usuario_instalacion u ON u.codinstalacion = i.codinstalacion
                                            WHERE u.codusuario = @usuario ORDER BY i.codinstalacion", Pass, New NpgsqlParameter("usuario", CodUsuario))
        Return (From Fila As DataRow In Tabla.Rows Select CStr(Fila(0))).ToArray()
    End Function

    Public Function ActualizarDelGestorHorarios(Mes As String, Ano As String, Instalacion As Integer, CodUsuario As Integer, Pass As String) As String Implements WebService1Soap.ActualizarDelGestorHorarios
        ' Rehace el cuadro del mes de la instalación a partir de la planificación de sus actividades
        Ejecutar("DELETE FROM horarios.cuadro_promedios_detalle WHERE TO_CHAR(fecha, 'MMYYYY') = @mesano
                  AND actividad_id IN (SELECT actividad_id FROM horarios.actividad WHERE centro_id = @centro)", Pass,
                 New NpgsqlParameter("mesano", Mes & Ano), New NpgsqlParameter("centro", Instalacion))
        Dim Filas As Integer = Ejecutar("INSERT INTO horarios.cuadro_promedios_detalle (codigo_productor, trabajador_id, fecha, actividad_id, actividad, horas, total)
                  SELECT t.codigo_productor_a3, t.trabajador_id, p.fecha, a.actividad_id, a.nombre, p.duracion / 60, p.duracion / 60 * ta.precio_hora
                  FROM horarios.planificacion_sala p
                  JOIN horarios.actividad a ON a.actividad_id = p.actividad_id AND a.centro_id = @centro
                  JOIN horarios.trabajador t ON t.trabajador_id IN (p.trabajador1_id, p.trabajador2_id, p.trabajador5_id, p.trabajador6_id)
                  JOIN horarios.trabajador_actividad ta ON ta.trabajador_id = t.trabajador_id AND ta.actividad_id = p.actividad_id
                  WHERE TO_CHAR(p.fecha, 'MMYYYY') = @mesano", Pass, New NpgsqlParameter("mesano", Mes & Ano), New NpgsqlParameter("centro", Instalacion))
        Return Filas & " registros actualizados"
    End Function

    Public Function CargarGridPactadosPT(FiltroFecha As String, FiltroCentro As String, Pass As String) As DataTable Implements WebService1Soap.CargarGridPactadosPT
        Return Consultar("SELECT l.codigo_trabajador, t.nombre, tl.horas_semanales horas_contrato, l.fecha_alta, l.fecha_baja,
                  COALESCE((SELECT SUM(c.horas) FROM horarios.cuadro_promedios_detalle c WHERE c.codigo_productor = l.codigo_trabajador AND TO_CHAR(c.fecha, 'MMYYYY') = @fecha), 0) horas,
                  COALESCE((SELECT SUM(c.total) FROM horarios.cuadro_promedios_detalle c WHERE c.codigo_productor = l.codigo_trabajador AND TO_CHAR(c.fecha, 'MMYYYY') = @fecha), 0) importe,
                  COALESCE(e.horas_comissiones, 0) horas_pt, COALESCE(e.importe_comissiones, 0) importe_pt
                  FROM horarios.trabajador_contrato_libra l
                  JOIN horarios.trabajador t ON t.codigo_productor_a3 = l.codigo_trabajador AND t.centro_id = @centro
                  LEFT JOIN horarios.trabajador_laboral tl ON tl.trabajador_id = t.trabajador_id AND TRUNC(tl.fecha_inicio) = l.fecha_alta
                  LEFT JOIN sidecu1.trabajadores_envio_unico_pt e ON e.codinstalacion = @centro AND e.fecha = @fecha AND e.codigo_trabajador = l.codigo_trabajador
                  ORDER BY l.codigo_trabajador, l.fecha_alta", Pass, New NpgsqlParameter("fecha", FiltroFecha), New NpgsqlParameter("centro", CInt(FiltroCentro)))
    End Function

    Public Function CargarHorasExtraPT(FiltroFecha As String, FiltroCentro As String, Pass As String) As DataTable Implements WebService1Soap.CargarHorasExtraPT
        ' Las horas de TRABAJADOR3_ID, a precio y medio salvo en el área 1 y la agrupación 1955
        Return Consultar("SELECT codigo_productor, centro_id, SUM(horas_extra) horas_extra, SUM(precio_extra) precio_extra FROM (
                  SELECT t.codigo_productor_a3 codigo_productor, t.centro_id, ROUND(p.duracion / 60, 2) horas_extra,
                    CASE WHEN a.actividad_id IN (SELECT actividad_id FROM horarios.actividad WHERE area_id = 1 OR agrupaciones_pertenece LIKE '%1955%')
                    THEN COALESCE(a.precio_hora, 0) ELSE ROUND((p.duracion / 60) * COALESCE(a.precio_hora, 0) * 1.5, 2) END precio_extra
                  FROM horarios.planificacion_sala p
                  JOIN horarios.trabajador t ON t.trabajador_id = p.trabajador3_id
                  JOIN horarios.trabajador_actividad a ON a.trabajador_id = p.trabajador3_id AND a.actividad_id = p.actividad_id
                  WHERE t.centro_id = @centro AND TO_CHAR(p.fecha, 'MMYYYY') = @fecha) x
                  GROUP BY codigo_productor, centro_id ORDER BY codigo_productor", Pass, New NpgsqlParameter("fecha", FiltroFecha), New NpgsqlParameter("centro", CInt(FiltroCentro)))
    End Function

    ' Lo que PostgreSQL no acepta de la sintaxis de Oracle, fuera de los literales
    Private Shared Function AdaptarSql(Sql As String) As String
        Dim Partes() As String = Sql.Split("'"c)
        For i As Integer = 0 To Partes.Length - 1 Step 2
            ' In Oracle, name@HORARIOS reaches name through a database link to another database,
            ' but here it becomes the table name in the HORARIOS schema of the one PostgreSQL
            ' database that Usar connects to.
            Partes(i) = Regex.Replace(Partes(i), "(\w+)@HORARIOS\b", "HORARIOS.$1", RegexOptions.IgnoreCase)
            ' A name with @REAL loses the suffix, so PostgreSQL finds it through its search path
            ' in that same database instead of through a link.
            Partes(i) = Regex.Replace(Partes(i), "@REAL\b", "", RegexOptions.IgnoreCase)
            ' Oracle's SYSDATE reads the clock in the time zone of the database server's operating
            ' system, whereas LOCALTIMESTAMP(0) uses the session's time zone, so the times match
            ' only where the two zones agree; the precision 0 keeps whole seconds, as an Oracle
            ' DATE does.
            Partes(i) = Regex.Replace(Partes(i), "\bSYSDATE\b", "LOCALTIMESTAMP(0)", RegexOptions.IgnoreCase)
            Partes(i) = Regex.Replace(Partes(i), "\b(\d+)(?=[A-Za-z])", "$1 ")
        Next
        Partes(0) = Regex.Replace(Partes(0), "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
        Sql = String.Join("'", Partes)
        ' Las tablas derivadas sin alias
        Dim Derivada As New Regex("\bFROM\s*\(", RegexOptions.IgnoreCase)
        Dim Inicio As Match = Derivada.Match(Sql)
        Dim Numero As Integer = 0
        While Inicio.Success
            Dim Nivel As Integer = 0, EnLiteral As Boolean = False, Fin As Integer = Inicio.Index + Inicio.Length - 1
            Do
                If Sql(Fin) = "'"c Then EnLiteral = Not EnLiteral
                If Not EnLiteral AndAlso Sql(Fin) = "("c Then Nivel += 1
                If Not EnLiteral AndAlso Sql(Fin) = ")"c Then Nivel -= 1
                Fin += 1
            Loop While Nivel > 0
            If Regex.IsMatch(Sql.Substring(Fin), "^\s*(GROUP\b|WHERE\b|ORDER\b|\)|$)", RegexOptions.IgnoreCase) Then
                Numero += 1
                Sql = Sql.Insert(Fin, " DERIVADA" & Numero)
            End If
            Inicio = Derivada.Match(Sql, Inicio.Index + 1)
        End While
        Return Sql
    End Function

    Private Function Consultar(Sql As String, Pass As String, ParamArray Parametros() As NpgsqlParameter) As DataTable
        Dim Tabla As New DataTable("Tabla")
        Usar(Pass, Sql, Parametros, Sub(Comando) Tabla.Load(Comando.ExecuteReader()))
        ' Como en Oracle: nombres de columna en mayúsculas y números sin ceros a la derecha
        For Each Columna As DataColumn In Tabla.Columns
            Columna.ColumnName = Columna.ColumnName.ToUpperInvariant()
            Columna.ReadOnly = False
            If Columna.DataType Is GetType(Decimal) Then
                For Each Fila As DataRow In Tabla.Rows
                    If Not IsDBNull(Fila(Columna)) Then Fila(Columna) = CDec(Fila(Columna)) / 1.0000000000000000000000000000D
                Next
            End If
        Next
        Tabla.AcceptChanges()
        Return Tabla
    End Function

    Private Function Ejecutar(Sql As String, Pass As String, ParamArray Parametros() As NpgsqlParameter) As Integer
        Dim Filas As Integer
        Usar(Pass, Sql, Parametros, Sub(Comando) Filas = Comando.ExecuteNonQuery())
        Return Filas
    End Function

    ' Cada llamada trae la clave; los errores de SQL vuelven al programa como faltas
    Private Sub Usar(Pass As String, Sql As String, Parametros() As NpgsqlParameter, Accion As Action(Of NpgsqlCommand))
        If Pass <> ConfigurationManager.AppSettings("Clave") Then Throw New FaultException("Clave incorrecta")
        Try
            Using Conexion As New NpgsqlConnection(ConfigurationManager.AppSettings("Conexion")), Comando As New NpgsqlCommand(Sql, Conexion)
                Comando.Parameters.AddRange(Parametros)
                Conexion.Open()
                Accion(Comando)
            End Using
        Catch ex As Exception When Not TypeOf ex Is FaultException
            Throw New FaultException(ex.Message & vbCrLf & Sql)
        End Try
    End Sub
End Class
