Imports System.Drawing.Color
Imports System.IO
Imports System.Text

''' <summary>
''' Windows form that gathers one centre's monthly figures into several grids (pacted hours,
''' vacations, overtime, night work, holidays, travel expenses and unpaid absences) through the
''' shared web service. It then either sends them back row by row or exports them to a semicolon
''' CSV. The month and centre come from cbo_Mes, cbo_Anho and cbo_Instalacion. The export and the
''' detail buttons read the grids, so they reflect the last refresh, not the combos as they stand
''' now.
''' </summary>
Public Class TrabajadoresPT
    Structure Trabajador_EU_PT
        Private CodInstalacion As Integer
        Private CodigoTrabajador As String

    End Structure
    ''' <summary>
    ''' EstablecerUsuario must run before the form is shown, because Trabajadores_Load uses this
    ''' value to ask the service for the user's centres, and an unset Integer is 0.
    ''' </summary>
    Dim CodUsuario As Integer 'Es el codigo del usuario que sera global a todo el programa para saber quien utiliza el programa
    ''' <summary>
    ''' Set by EstablecerInstalacion and overwritten by ObtenerHorasAusencianoRemunerada with the
    ''' combo's centre. Most methods declare a local of the same name that hides this field.
    ''' </summary>
    Dim CodInstalacion As Integer
    ''' <summary>
    ''' Six characters, a two-digit month followed by the four-digit year, the same shape as Oracle
    ''' TO_CHAR(..., 'MMYYYY') in the queries. It is written by CrearTablaAltaBajaContratos,
    ''' CargarGridPactados, CargarGridHorasExtras and CrearTablaEnvioUnico. Several loaders and
    ''' lookups read it without rebuilding it, so it keeps the month of the last refresh after the
    ''' combos change.
    ''' </summary>
    Dim FiltroFecha As String ' Pongo un fecha string para no estar todo el rato cogiendo el Combo 
    Dim EmailLaboral As String ' para guardar temporalmente correo laboral
    ''' <summary>
    ''' Indexed by month number: slot 0 is blank and slots 1 to 12 hold the names, so the position
    ''' found by ObtenerMesCombo is the month itself.
    ''' </summary>
    Private Meses() As String ' Es para guardar el nombre del mes
    Private Anho() As String
    ''' <summary>
    ''' One SOAP client shared by every query in the form; each call sends My.Settings.Password
    ''' along with the SQL or the parameters.
    ''' </summary>
    Private WebService As New WebServiceEnvioUnico.WebService1SoapClient

    Private Sub cmd_Actualizar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Actualizar.Click
        '   Visualizar
        ActualizarDelGestorHorarios() ' Actualiza los datos del gestor de horarios
        ' Order matters here. This step sets FiltroFecha, which CargarVacaciones,
        ' CargarGridNocturnidad, CargarGridGastosDesplazamiento and CargarGridAusencias read
        ' without setting it themselves. ActualizarDelGestorHorarios catches its own errors, so
        ' these steps still run after it fails.
        CrearTablaAltaBajaContratos() ' Calcula las fechas de alta y baja de los contratos de los trabajadores
        ' Runs before CargarGridAusencias, which writes absence entries through InsertarAusencias
        ' for the same month and centre.
        CargarGridEnvioUnico() ' Borra la nómina y las ausencias del mes antes de volver a cargarlas
        CargarGridPactados()
        ' Must follow CargarGridPactados: it changes the BONUS cells of rows already in
        ' grid_PreciosPactados instead of loading a grid of its own.
        CargarVacaciones()
        CargarGridHorasExtras()
        CargarGridNocturnidad()
        ' The centre goes in as an Integer parameter here, so the text returned by
        ' ObtenerCodigoCentro must convert to a number.
        CargarGridFestivos(ObtenerCodigoCentro(cbo_Instalacion.Text), ObtenerMesCombo() + ObtenerAnhoCombo())
        CargarGridGastosDesplazamiento()
        CargarGridAusencias()

    End Sub
    ''' <summary>
    ''' Loads no grid itself: it reads month, year and centre from the combos and passes them to
    ''' EliminarNominaPT in that order.
    ''' </summary>
    Private Sub CargarGridEnvioUnico()
        ' Aqui primero debemos eliminar los registros de ese mes de la nómina para evitar duplicidades 
        ' Antes de cargar el grid despues de ir a los distintos origenes de datos
        Dim CodInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dim Mes As String = ObtenerMesCombo()
        Dim Anho As String = ObtenerAnhoCombo()
        EliminarNominaPT(Mes, Anho, CodInstalacion)
    End Sub
    ''' <summary>
    ''' Builds one grid row per worker code with the hours and amount of planned sessions that fall
    ''' on days covered by an absence record whose MOTIVO matches the LIKE pattern. It then records
    ''' each listed worker's absences day by day through InsertarAusencias.
    ''' </summary>
    Private Sub CargarGridAusencias()
        ' Vamos a visualizar las ausencias injustificadas
        Dim CodInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dim Mes As String = ObtenerMesCombo()
        Dim Anho As String = ObtenerAnhoCombo()
        Dim StrSql As String
        ' A session counts when the worker is in slot 1, 2, 5 or 6 of PLANIFICACION_SALA and has a
        ' matching absence covering that day; days inside a TRABAJADOR_VACACION range, zero-priced
        ' activities and activities of other centres are left out. The inner query yields HORAS
        ' and TOTAL as comma-decimal text and the outer SUM turns them back into numbers, so the
        ' totals depend on the session reading commas as decimals. Mes & Anho gives the MMYYYY
        ' filter.
        StrSql = "SELECT CODIGO_PRODUCTOR,TRUNC(SUM(HORAS),2) HORAS,TRUNC(SUM(TOTAL),2) IMPORTE FROM 
                    (
                       Select A.CENTRO_ID, trunc(P.FECHA) FECHA, T.TRABAJADOR_ID,T.CODIGO_PRODUCTOR_A3 CODIGO_PRODUCTOR, A.ACTIVIDAD_ID ACTIVIDAD_ID, A.NOMBRE ACTIVIDAD,REPLACE (to_char(TA.PRECIO_HORA), '.',',') PRECIO_HORA , 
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
                       And P.ACTIVIDAD_ID = TA.ACTIVIDAD_ID And TO_CHAR(P.FECHA,'MMYYYY') = '" & Mes & Anho & "' 
                       And TA.TRABAJADOR_ID  Not In (Select T.TRABAJADOR_ID FROM TRABAJADOR_VACACION@HORARIOS V1 WHERE T.TRABAJADOR_ID = V1.TRABAJADOR_ID And TRUNC(P.FECHA) BETWEEN  V1.FECHA_INICIO And V1.FECHA_FIN)
                       And  TA.ACTIVIDAD_ID = A.ACTIVIDAD_ID AND TA.PRECIO_HORA > 0 AND A.CENTRO_ID=" & CodInstalacion & "
                     GROUP BY A.CENTRO_ID,  trunc(P.FECHA), T.TRABAJADOR_ID, T.CODIGO_PRODUCTOR_A3, A.ACTIVIDAD_ID,A.NOMBRE, TA.PRECIO_HORA
                     )
                     GROUP BY CODIGO_PRODUCTOR"
        Dim Dt As DataTable
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)
        ' Cleared first so a repeated refresh replaces the rows instead of appending to them.
        gridAusencias.Rows.Clear()
        'Array para insertar de modo dinámico las filas en el grid
        Dim Trabajadores(3) As String
        Dim DNI As String
        'Dentro del bucle se pasa linea a linea el datatable al grid
        For i = 0 To Dt.Rows.Count - 1
            ' The name is found through the DNI: worker code to DNI, then DNI to name, two lookups
            ' per row.
            DNI = ObtenerDNITrabajadorBD(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString)
            Trabajadores = New String() {Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString, ObtenerNombreTrabajadorBD(DNI), Dt.Rows(i).Item("HORAS").ToString, Dt.Rows(i).Item("IMPORTE").ToString}
            gridAusencias.Rows.Add(Trabajadores)
            ' Uses the FiltroFecha field, not the local Mes and Anho, so it relies on the field
            ' being set earlier in the refresh; the text centre code is converted to the Integer
            ' parameter.
            InsertarAusencias(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString, FiltroFecha, CodInstalacion)
        Next
    End Sub
    ''' <summary>
    ''' Sums travel expenses of tasks in state 'Finalizada' whose end date falls in the FiltroFecha
    ''' month for the centre. It gives one row per worker within each company and centre, with TOTAL
    ''' as the sum of the seven expense columns.
    ''' </summary>
    Private Sub CargarGridGastosDesplazamiento()
        ' Muestra los gastos de Desplazamiento por instalación, Mes y Año
        'Array para insertar de modo dinámico las filas en el grid
        Dim Trabajadores(9) As String
        Dim CodInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dim Mes As String = ObtenerMesCombo()
        Dim Anho As String = ObtenerAnhoCombo()
        Dim StrSql As String
        ' Grouping includes company as well as worker, so a worker with tasks under two companies
        ' gets two rows; ObtenerGastosDesplazamiento reads only the first of them.
        StrSql = "SELECT I.ALIAS CENTRO, E.NOMBRE EMPRESA, G.CODIGOTRABAJADOR, U.NOMBRE || ' ' || U.APELLIDOS NOMBRE, SUM(G.DIETA_COMPLETA) DIETA_COMPLETA, SUM(G.MEDIA_DIETA) MEDIA_DIETA, SUM(G.KILOMETROS) KM,
                    SUM(G.PARKING) PARKING, SUM(G.BUSTAXI) BUSTAXI, SUM(G.COMBUSTIBLE) COMBUSTIBLE,  SUM(G.PEAJE) PEAJE,
                    SUM(G.DIETA_COMPLETA) + SUM(G.MEDIA_DIETA) + SUM(G.KILOMETROS) + SUM(G.PARKING) + SUM(G.BUSTAXI) + SUM(G.COMBUSTIBLE) + SUM(G.PEAJE) TOTAL
                    FROM SYNERO.GESTORDOC_GASTOSDESPLAZAMIENTO G 
                    INNER JOIN SYNERO.GESTORDOC_TAREAS T ON (G.IDTAREA=T.IDTAREA)
                    INNER JOIN SYNERO.INSTALACIONES I ON (I.CODINSTALACION=T.CODINSTALACION)
                    INNER JOIN SYNERO.EMPRESAS E ON (T.CODEMPRESA=E.CODEMPRESA AND T.CODINSTALACION=E.CODINSTALACION)
                    LEFT JOIN SYNERO.USUARIOS U ON (T.CODUSUARIO=U.CODUSUARIO)
                    WHERE ESTADO = 'Finalizada'  AND TO_CHAR(T.FECHAFIN,'MMYYYY')= '" & FiltroFecha & "' AND I.CODINSTALACION = " & CodInstalacion & "
                    GROUP BY I.ALIAS, E.NOMBRE, G.CODIGOTRABAJADOR, U.NOMBRE || ' ' || U.APELLIDOS
                    ORDER BY EMPRESA, CENTRO, CODIGOTRABAJADOR"
        Dim Dt As DataTable
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)
        sg_GastosDesplazamiento.Rows.Clear()

        'Dentro del bucle se pasa linea a linea el datatable al grid
        For i = 0 To Dt.Rows.Count - 1
            ' The same array is refilled by position for every row, so the order must match
            ' sg_GastosDesplazamiento's columns, and column 0 must stay the worker code that
            ' ObtenerGastosDesplazamiento matches on.
            Trabajadores(0) = Dt.Rows(i).Item("CODIGOTRABAJADOR").ToString
            Trabajadores(1) = Dt.Rows(i).Item("NOMBRE").ToString
            Trabajadores(2) = Dt.Rows(i).Item("TOTAL").ToString
            Trabajadores(3) = Dt.Rows(i).Item("KM").ToString
            Trabajadores(4) = Dt.Rows(i).Item("PEAJE").ToString
            Trabajadores(5) = Dt.Rows(i).Item("MEDIA_DIETA").ToString
            Trabajadores(6) = Dt.Rows(i).Item("DIETA_COMPLETA").ToString
            Trabajadores(7) = Dt.Rows(i).Item("BUSTAXI").ToString
            Trabajadores(8) = Dt.Rows(i).Item("PARKING").ToString
            Trabajadores(9) = Dt.Rows(i).Item("COMBUSTIBLE").ToString
            sg_GastosDesplazamiento.Rows.Add(Trabajadores)
        Next
    End Sub
    ''' <summary>
    ''' Applies the same absence filter as CargarGridAusencias to one worker code and groups by the
    ''' exact planned date. Each resulting row, one day and activity, is written to the payroll
    ''' through InsertarAusenciasNomina with the fixed concept code "F001".
    ''' </summary>
    Private Sub InsertarAusencias(CodProductor As String, FiltroFecha As String, CodInstalacion As Integer)
        ' Obtengo con este sql las ausencias de los trabajadores para insertarlas en la nómina
        Dim DtAusencias As DataTable
        Dim SqlAusencias As String
        SqlAusencias = "Select A.CENTRO_ID, CAST(P.FECHA AS DATE) FECHA, T.TRABAJADOR_ID,T.CODIGO_PRODUCTOR, A.ACTIVIDAD_ID ACTIVIDAD_ID, A.NOMBRE ACTIVIDAD,REPLACE (to_char(TA.PRECIO_HORA), '.',',') PRECIO_HORA , 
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
                    And P.ACTIVIDAD_ID = TA.ACTIVIDAD_ID And TO_CHAR(P.FECHA,'MMYYYY') = '" & FiltroFecha & "' 
                    And TA.TRABAJADOR_ID  Not In (Select T.TRABAJADOR_ID FROM TRABAJADOR_VACACION@HORARIOS V1 WHERE T.TRABAJADOR_ID = V1.TRABAJADOR_ID And TRUNC(P.FECHA) BETWEEN  V1.FECHA_INICIO And V1.FECHA_FIN)
                    And  TA.ACTIVIDAD_ID = A.ACTIVIDAD_ID AND TA.PRECIO_HORA > 0 AND  T.CODIGO_PRODUCTOR= '" & CodProductor & "'
                    GROUP BY A.CENTRO_ID, CAST(P.FECHA AS DATE), T.TRABAJADOR_ID, T.CODIGO_PRODUCTOR, A.ACTIVIDAD_ID,A.NOMBRE, TA.PRECIO_HORA"
        DtAusencias = WebService.ObtenerTabla(SqlAusencias, My.Settings.Password)
        'Dentro del bucle se insertan en la nómina las ausencias
        Dim FechaFinAusencia As Date
        For i = 0 To DtAusencias.Rows.Count - 1
            FechaFinAusencia = DtAusencias.Rows(i).Item("FECHA")
            ' End time is start plus the hours in minutes: HORAS "2,5" times 60 is 150, so a
            ' session dated 09:00 ends at 11:30. HORAS is comma-decimal text, so the
            ' multiplication relies on the client culture reading the comma as the decimal mark.
            FechaFinAusencia = DateAdd(DateInterval.Minute, DtAusencias.Rows(i).Item("HORAS") * 60, FechaFinAusencia)
            InsertarAusenciasNomina(DtAusencias.Rows(i).Item("CODIGO_PRODUCTOR").ToString, FiltroFecha, "F001", DtAusencias.Rows(i).Item("FECHA"), FechaFinAusencia, DtAusencias.Rows(i).Item("HORAS"), DtAusencias.Rows(i).Item("TOTAL"), CodInstalacion)

        Next
    End Sub
    ''' <summary>
    ''' Night work per worker for the centre and the FiltroFecha month; the amount is the summed
    ''' hours times the night-hour price of the worker's latest contract.
    ''' </summary>
    Private Sub CargarGridNocturnidad()
        ' Muestra las horas de trabajo nocturno de los Trabajadores por Instalación, Mes y Año
        Dim CodInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dim Mes As String = ObtenerMesCombo()
        Dim Anho As String = ObtenerAnhoCombo()

        Dim StrSql As String

        ' The inner query keeps one row per code, day, alias and hours, so two entries on the same
        ' day with the same hours count once. The outer query then sums per code.
        StrSql = "SELECT N.CODIGO_PRODUCTOR,TO_CHAR(N.FECHA,'DD/MM/YYYY') FECHA,I.ALIAS,HORAS FROM HORAS_NOCTURNIDAD_DETALLE@HORARIOS N
                    INNER JOIN TRABAJADOR@HORARIOS T ON (T.TRABAJADOR_ID=N.TRABAJADOR_ID)
                    INNER JOIN INSTALACIONES I ON (I.CODINSTALACION=T.CENTRO_ID)
                    WHERE
                        T.CENTRO_ID = " & CodInstalacion & " AND TO_CHAR(FECHA,'MMYYYY')='" & FiltroFecha & "'
                    GROUP BY TO_CHAR(N.FECHA,'DD/MM/YYYY'),I.ALIAS,HORAS,N.CODIGO_PRODUCTOR"

        StrSql = "SELECT CODIGO_PRODUCTOR,SUM(HORAS) HORAS FROM 
                    (" & StrSql & ") 
                    GROUP BY CODIGO_PRODUCTOR"

        Dim Dt As DataTable
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)
        Grid_Nocturnidad.Rows.Clear()
        'Array para insertar de modo dinámico las filas en el grid
        Dim Trabajadores(4) As String
        Dim DNI As String
        Dim ImporteNocturnidad As Double
        Dim PrecioNocturnidad As Double

        'Insertamos una fila por trabajador
        For i = 0 To Dt.Rows.Count - 1
            'Obtencion de los datos del trabajador para poder obtener su precio de nocturnidad
            ObtenerDatosTrabajador(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString, CodInstalacion, 0, 0, PrecioNocturnidad)
            'Obtención del NIF a partir del código del productor
            DNI = ObtenerDNITrabajadorBD(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString)
            ' The literal zeros in the ObtenerDatosTrabajador call only receive contract hours and
            ' the normal price, which are dropped. PrecioNocturnidad is what comes back, 0 when no
            ' contract row is found. Example: 10.5 hours at 1.20 gives 12.60.
            ImporteNocturnidad = Math.Round(Dt.Rows(i).Item("HORAS") * PrecioNocturnidad, 2)
            Trabajadores = New String() {Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString,
                                         ObtenerNombreTrabajadorBD(DNI),
                                         PrecioNocturnidad.ToString,
                                         Dt.Rows(i).Item("HORAS").ToString,
                                         ImporteNocturnidad.ToString}
            Grid_Nocturnidad.Rows.Add(Trabajadores)

        Next
    End Sub
    Private Sub CargarGridPersonalTraining()

    End Sub
    ''' <summary>
    ''' One grid row per worker and day of holiday activity for the centre, for the month rebuilt
    ''' from the combos.
    ''' </summary>
    Private Sub CargarGridFestivos(Instalacion As Integer, Fecha As String)
        'Muestra los festivos del mes
        'Array para insertar de modo dinámico las filas en el grid
        Dim Trabajadores(4) As String
        Dim StrSql = ""
        Dim DNI As String
        Dim MesAnho As String = ObtenerMesCombo() + ObtenerAnhoCombo()
        Dim ImporteFestivos As Double

        ' Minutes are truncated to hours with two decimals, so 95 minutes gives 1.58. IMPORTE
        ' prices them at the activity's hourly price and IMP_FESTIVO at the holiday price of the
        ' category of the worker's latest contract. NVL turns missing prices into 0.
        StrSql = "SELECT CODIGO_PRODUCTOR,TRUNC(FECHA) FECHA,SUM(DURACION) DURACION,NVL(SUM(IMPORTE),0) IMPORTE, NVL(SUM(PRECIO_HORA_FESTIVO),0) IMP_FESTIVO FROM
                    (
                      SELECT T.CODIGO_PRODUCTOR_A3 CODIGO_PRODUCTOR,A.NOMBRE ACTIVIDAD,TRUNC(FA.FECHA_INICIO) FECHA,TRUNC(DURACION/60,2) DURACION,TA.PRECIO_HORA,
                      TRUNC(DURACION/60,2) * TA.PRECIO_HORA IMPORTE, TRUNC(DURACION/60,2) * TL.PRECIO_HORA_FESTIVO PRECIO_HORA_FESTIVO FROM HORARIOS.FESTIVO_ACTIVIDADES FA
                      INNER JOIN HORARIOS.TRABAJADOR T ON (T.TRABAJADOR_ID=FA.TRABAJADOR_ID)
                      LEFT JOIN HORARIOS.TRABAJADOR_ACTIVIDAD TA ON (T.TRABAJADOR_ID=TA.TRABAJADOR_ID AND FA.ACTIVIDAD_ID=TA.ACTIVIDAD_ID)
                      LEFT JOIN HORARIOS.ACTIVIDAD A ON (A.ACTIVIDAD_ID=TA.ACTIVIDAD_ID)
                      LEFT JOIN 
                      (     
                        SELECT TL.TRABAJADOR_ID,TRUNC(FECHA_INICIO),TRUNC(FECHA_FIN),CC.PRECIO_HORA_FESTIVO FROM HORARIOS.TRABAJADOR_LABORAL TL
                        INNER JOIN HORARIOS.CONVENIO_CATEGORIA CC ON (TL.CONVENIO_ID = CC.CONVENIO_ID AND TL.CATEGORIA_ID = CC.CONVENIO_CATEGORIA_ID)
                        WHERE
                          (TL.TRABAJADOR_ID,TRUNC(TL.FECHA_INICIO)) IN
                          (SELECT TRABAJADOR_ID, MAX(TRUNC(FECHA_INICIO)) FROM HORARIOS.TRABAJADOR_LABORAL GROUP BY TRABAJADOR_ID)
                      ) TL ON (TL.TRABAJADOR_ID = T.TRABAJADOR_ID)
                      WHERE
                       TO_CHAR(TRUNC(FA.FECHA_INICIO),'MMYYYY')='" & MesAnho & "' AND 
                       T.TRABAJADOR_ID IN (SELECT TRABAJADOR_ID FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID=" & Instalacion & ")
                    ) A   
                    GROUP BY CODIGO_PRODUCTOR,TRUNC(FECHA)
                    ORDER BY TRUNC(FECHA),CODIGO_PRODUCTOR"
        Dim Dt As DataTable
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)
        gridFestivos.Rows.Clear()
        'Insertamos una fila por trabajador y fecha
        For i = 0 To Dt.Rows.Count - 1
            ' Keeps the larger amount: IMPORTE 30 and IMP_FESTIVO 24 give 30; equal values take
            ' IMP_FESTIVO, the same number.
            If Dt.Rows(i).Item("IMPORTE") > Dt.Rows(i).Item("IMP_FESTIVO") Then
                ImporteFestivos = Dt.Rows(i).Item("IMPORTE")
            Else
                ImporteFestivos = Dt.Rows(i).Item("IMP_FESTIVO")
            End If
            'Obtención del NIF a partir del código del productor
            DNI = ObtenerDNITrabajadorBD(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString)
            ' FECHA and DURACION go into the String array by implicit conversion, so the date text
            ' follows the client culture. ObtenerFestivos later sums the HORAS_FESTIVO and IMPORTE
            ' cells of these rows.
            Trabajadores = New String() {Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString,
                                         ObtenerNombreTrabajadorBD(DNI),
                                         Dt.Rows(i).Item("FECHA"),
                                         Dt.Rows(i).Item("DURACION"),
                                         ImporteFestivos}
            gridFestivos.Rows.Add(Trabajadores)
        Next
    End Sub

    ''' <summary>
    ''' Most queries in this form take the centre from cbo_Instalacion rather than from this field.
    ''' </summary>
    Public Sub EstablecerInstalacion(Instalacion As Integer)
        CodInstalacion = Instalacion
    End Sub

    ''' <summary>
    ''' Sets the user both for this form and in gnCODUSUARIO; call it before the form loads so
    ''' Trabajadores_Load asks for the right centres.
    ''' </summary>
    Public Sub EstablecerUsuario(Usuario As Integer)
        CodUsuario = Usuario
        gnCODUSUARIO = Usuario
    End Sub
    Private Sub ActualizarDelGestorHorarios()
        ' Actualiza los datos del gestor de horarios filtrando por Mes/Año y CodInstalacion
        Try
            Dim Mes As String = ObtenerMesCombo()
            Dim Anho As String = ObtenerAnhoCombo()
            ' Passes the combos' month, year and centre plus the user to the service. Any
            ' exception becomes a message box and is swallowed, so the rest of
            ' cmd_Actualizar_Click still runs on the data already there.
            WebService.ActualizarDelGestorHorarios(Mes, Anho, ObtenerCodigoCentro(cbo_Instalacion.Text), CodUsuario, My.Settings.Password)
        Catch ex As Exception
            MessageBox.Show("There was an unexpected error in the application." & vbCrLf & "Error Desc:  " & ex.Message, "Application Error",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Appends the service's centres without clearing the combo and preselects the first. With
    ''' none, the combo stays empty and later ObtenerCodigoCentro calls receive empty text.
    ''' </summary>
    Private Sub CargarCboInstalaciones()
        'Lo primero es sacar las instalaciones donde trabaja el usuario
        Dim Instalaciones = WebService.CargarInstalacionesPT(CodUsuario, My.Settings.Password)
        'Cargando el valor en el combobox
        If Instalaciones.Count > 0 Then
            For i = 0 To Instalaciones.Count - 1
                cbo_Instalacion.Items.Add(Instalaciones(i))
            Next
            cbo_Instalacion.Text = Instalaciones(0)
        Else
            MsgBox("No existen instalaciones para el usuario")
        End If

    End Sub

    Private Sub Trabajadores_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Cargamos los combos
        CargarCboMeses()
        CargarCboInstalaciones()
        CargarCboAnho()
        CargarcboGrupos()
        ' Appends the application's product version to the label's existing text.
        version.Text = version.Text & " " & Application.ProductVersion.ToString
        cmd_ExportarExcel.Visible = True


    End Sub

    Private Sub CargarCboMeses()

        ' Fourteen slots, 0 to 13: the blank and the twelve names fill 0 to 12, and slot 13 stays
        ' Nothing.
        Meses = New String(13) {}
        Meses(0) = ""
        Meses(1) = "ENERO"
        Meses(2) = "FEBRERO"
        Meses(3) = "MARZO"
        Meses(4) = "ABRIL"
        Meses(5) = "MAYO"
        Meses(6) = "JUNIO"
        Meses(7) = "JULIO"
        Meses(8) = "AGOSTO"
        Meses(9) = "SEPTIEMBRE"
        Meses(10) = "OCTUBRE"
        Meses(11) = "NOVIEMBRE"
        Meses(12) = "DICIEMBRE"

        ' Meses.Count - 2 is 12, so the combo gets exactly the twelve names, without the blank
        ' slot 0 or the unset slot 13.
        For i = 1 To Meses.Count - 2
            cbo_Mes.Items.Add(Meses(i))
        Next
        ' Month(Now) runs from 1 to 12 and indexes the array directly, preselecting the current
        ' month.
        cbo_Mes.Text = Meses(Month(Now))

    End Sub
    Private Sub CargarCboAnho()

        ' Only presets the current year; the combo text can be edited, and ObtenerAnhoCombo parses
        ' whatever is typed.
        cbo_Anho.Text = Year(Now)

    End Sub

    Private Sub CargarcboGrupos()

        Dim Departamentos(0) As String
        ' A one-slot array goes to ObtenerDepartamentosBD, and the combo then lists whatever the
        ' array holds after that call.
        ObtenerDepartamentosBD(Departamentos)
        'Recorro el Combo
        cbo_Grupo.Items.Clear()
        For i = 0 To Departamentos.Count - 1
            cbo_Grupo.Items.Add(Departamentos(i))

        Next

    End Sub
    ''' <summary>
    ''' Returns the position of the combo text in Meses as two digits. "MARZO" stops at 3 and gives
    ''' "03", and empty text matches slot 0 and gives "00". Text not in the array lets the loop
    ''' finish with i at 14, giving "14".
    ''' </summary>
    Private Function ObtenerMesCombo() As String
        ' Con esta Funcion obtenemos el número del mes seleccionado en el combo
        Dim i As Integer
        For i = 0 To Meses.Count - 1
            If Meses(i) = cbo_Mes.Text Then
                Exit For
            End If

        Next

        ObtenerMesCombo = Format(i, "00")

    End Function
    Private Function ObtenerAnhoCombo() As String
        ' Con esta Funcion obtenemos el año seleccionado en el combo
        Dim AnhoNumerico As Integer = Integer.Parse(cbo_Anho.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)
        ObtenerAnhoCombo = AnhoNumerico.ToString("0000", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Inserts rows into TRABAJADORES_ENVIO_UNICO for the combos' month and centre from the table
    ''' returned by CrearTablaEnvioUnicoPT. Each row is one INSERT, skipped when the alta falls
    ''' after month end.
    ''' </summary>
    Private Sub CrearTablaEnvioUnico()
        ' Crear la tabla  EnvioUnico PT a partir de la maqueta que nos ha facilitado en Portugal
        ' Recorrer el datatable y analizamos los datos por cada trabajador
        FiltroFecha = ObtenerMesCombo() + ObtenerAnhoCombo()
        Dim insert As String
        Dim Dt As DataTable
        Dim CodigoInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dt = WebService.CrearTablaEnvioUnicoPT(FiltroFecha, CodigoInstalacion, My.Settings.Password)
        Dim CodProduccionActual As String ' Para discernir cuando cambiamos de trabajador
        Dim CodProduccionAnterior As String
        Dim HorasMensuales As Double
        Dim Porcentaje As Double
        Dim HorasContrato As Double
        Dim ImpVencimento As Double
        Dim HorasPT As Double
        Dim FechaAlta As Date
        Dim FechaBaja As Date
        ' Built from "01/MM/YYYY" text, so converting it to Date needs a day-first client culture.
        Dim FechaInicioMes As Date = "01" + "/" + ObtenerMesCombo() + "/" + ObtenerAnhoCombo()
        Dim FechaInicioEnvio As Date = FechaInicioMes
        CodProduccionActual = ""
        CodProduccionAnterior = ""
        Dim DiasMedia As Integer
        Dim DiasAsignados As Integer

        For i = 0 To Dt.Rows.Count - 1
            CodProduccionActual = Dt.Rows(i).Item("CODIGO_PRODUCTOR")
            FechaAlta = Dt.Rows(i).Item("FECHA_ALTA")
            FechaBaja = Dt.Rows(i).Item("FECHA_BAJA")

            ' HorasMensuales is assigned nowhere else in this loop, so its value can only come
            ' through this call.
            HorasContrato = ObtenerHorasContrato(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString, HorasMensuales, FechaBaja)
            ImpVencimento = 0

            'Si la fecha de alta es mayor que final de Mes ni se piensa en mostrar al Trabajador
            If FechaAlta <= ObtenerFinDeMes(ObtenerMesCombo, ObtenerAnhoCombo()) Then
                ' Tenemos que comparar el valor de la media con los días trabajados en el mes ya que existen valores
                ' de media para días que no existen. POR EJEMPLO: Media 14 y dias de trabajo que se podrian transformar a 20
                If String.IsNullOrEmpty(Dt.Rows(i).Item("MEDIA1").ToString) Then
                    HorasPT = 0
                Else
                    ' A DIAS of zero or less gives 0 proposed hours, which also keeps the
                    ' divisions below away from zero.
                    If (Dt.Rows(i).Item("DIAS")) <= 0 Then
                        HorasPT = 0
                    Else
                        DiasMedia = Dt.Rows(i).Item("DIAS").ToString ' coge el valor de dias desde la media del mes 
                        ' Inclusive day count: alta on day 1 and baja on day 10 give 10.
                        DiasAsignados = DateDiff(DateInterval.Day, FechaAlta, FechaBaja, FirstDayOfWeek.Sunday) + 1 ' dias reales que debería tener de acuerdo a calendario 
                        ' For an average over 7 days or fewer, contract hours apply when the
                        ' contract itself spans 7 days or fewer; otherwise MEDIA1 is divided by
                        ' those days.
                        If DiasMedia <= 7 Then
                            If DiasAsignados <= 7 Then
                                HorasPT = HorasContrato
                            Else
                                HorasPT = Math.Round(Dt.Rows(i).Item("MEDIA1") / DiasMedia, 2)
                            End If
                        Else
                            ' Example: MEDIA1 300 over DIAS 20 gives 15.00. With HorasMensuales
                            ' 15.10 the gap is 0.10, under 0.24, and with HorasContrato 15.20 that
                            ' gap is 0.20, so HorasPT becomes 15.20. Within the 0.24 band it is
                            ' also replaced whenever it exceeds HorasMensuales.
                            HorasPT = Math.Round(Dt.Rows(i).Item("MEDIA1") / Dt.Rows(i).Item("DIAS"), 2)
                            If Math.Abs(HorasPT - HorasMensuales) < 0.24 Then
                                ' HorasContrato y HorasMensuales no son iguales porque hay una pequeña aproximación de decimas
                                If Math.Abs(HorasContrato - HorasPT) < 0.24 Or HorasPT > HorasMensuales Then
                                    HorasPT = HorasContrato
                                End If
                            End If
                        End If
                    End If
                End If

                ' Porcentaje de las horas propuestas sobre las horas del mes
                If HorasMensuales = 0 Then
                    Porcentaje = 0
                Else
                    Porcentaje = Math.Round(HorasPT / HorasMensuales * 100, 2)
                End If

                ' Necesitamos sacar la fecha de inicio de envío
                FechaInicioEnvio = FechaInicioMes
                ' The sending period starts at the later of the month's first day and the alta.
                If FechaAlta < FechaInicioMes Then
                    FechaInicioEnvio = FechaInicioMes
                Else
                    FechaInicioEnvio = FechaAlta
                End If
                ' A row without a producer code only shows a warning and inserts nothing.
                If String.IsNullOrEmpty(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString) Then
                    MsgBox("El trabajador: " & ObtenerNombreTrabajadorBD(Dt.Rows(i).Item("DNI").ToString) & " no tiene asignado código de productor", MsgBoxStyle.Exclamation)
                Else
                    insert = "INSERT INTO TRABAJADORES_ENVIO_UNICO (FECHA, CODIGO_TRABAJADOR, FECHA_INICIO,HORAS_CONTRATO, HORAS_EXTRA, HORAS_PROPUESTA,PORCENTAJE, DNI, CODINSTALACION, HORAS_JC,FECHA_BAJA) VALUES"
                    ' Doubles become text in the client culture and any comma is replaced by a dot
                    ' so Oracle reads them as numbers, so 15,2 becomes 15.2. Dates go through
                    ' ObtenerFechaOracle.
                    insert += "(" + ObtenerFechaOracle(FechaInicioEnvio) + ",'" & Dt.Rows(i).Item("CODIGO_PRODUCTOR") & "'," & ObtenerFechaOracle(FechaAlta) & "," & Replace(HorasContrato, ",", ".")
                    insert = insert + "," + Replace(Dt.Rows(i).Item("HORAS_EXTRA").ToString, ",", ".") + "," + Replace(HorasPT, ",", ".") + "," + Replace(Porcentaje, ",", ".")
                    insert = insert + ",'" + Dt.Rows(i).Item("DNI").ToString + "'," + CodigoInstalacion + "," + Replace(HorasMensuales, ",", ".") + "," + ObtenerFechaOracle(FechaBaja) + ")"
                    WebService.InsercionUpdate(insert, My.Settings.Password)
                End If

            End If
            CodProduccionAnterior = CodProduccionActual
        Next


    End Sub
    ''' <summary>
    ''' Fills grid_PreciosPactados with one row per worker returned by CargarGridPactadosPT for the
    ''' combos' month and centre. Each row shows pacted hours and amount, vencimento, contract hours
    ''' and the amount billed above vencimento.
    ''' </summary>
    Private Sub CargarGridPactados()
        ' Es el grid Visual de Conceptos
        Dim Dt As DataTable
        ' Podría pasarme las horas del mes obviamente. Y además pasar el alias para no repetir Sql
        Dim Trabajadores(10) As String
        Dim CodigoInstalacion As String
        Dim HorasContrato As Double
        Dim ImpVencimento As Double
        Dim HorasMinimas As Double
        Dim HorasPacFac As Double
        Dim ImportePacFac As Double
        Dim FechaAlta As Date
        Dim FechaBaja As Date
        Dim FechaInicioMes As Date = New Date(ObtenerAnhoCombo(), ObtenerMesCombo(), 1)
        Dim FechaFinMes As Date = ObtenerFinDeMes(ObtenerMesCombo(), ObtenerAnhoCombo())
        Dim FacturadoBruto As Double

        FiltroFecha = ObtenerMesCombo() + ObtenerAnhoCombo()
        CodigoInstalacion = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dt = WebService.CargarGridPactadosPT(FiltroFecha, CodigoInstalacion, My.Settings.Password)

        grid_PreciosPactados.Rows.Clear()

        For i = 0 To Dt.Rows.Count - 1


            ' The call resets ImpVencimento and HorasMinimas for each worker, giving 0 when the
            ' worker is not found.
            ObtenerDatosVencimento(Dt.Rows(i).Item("CODIGO_TRABAJADOR").ToString, CodigoInstalacion, ImpVencimento, HorasMinimas)

            ' A NULL contract-hours value converts to empty text and is taken as 0.
            If Dt.Rows(i).Item("HORAS_CONTRATO").ToString = "" Then
                HorasContrato = 0
            Else
                HorasContrato = Dt.Rows(i).Item("HORAS_CONTRATO").ToString
            End If

            ' Billed above vencimento is IMPORTE minus vencimento, rounded to cents.
            FacturadoBruto = Math.Round(Dt.Rows(i).Item("IMPORTE") - ImpVencimento, 2)

            ' Example: IMPORTE 300 and vencimento 500 give -200. With contract hours under 40 the
            ' vencimento drops to 300 and the billed amount to 0; with 40 or more the vencimento
            ' stays 500 and only the billed amount becomes 0. Vencimento is then kept at 0 or
            ' more.
            If FacturadoBruto < 0 Then
                If HorasContrato < 40 Then
                    ImpVencimento += FacturadoBruto   'Modificado ref.:#001
                    FacturadoBruto = 0
                Else
                    FacturadoBruto = 0
                End If
                If ImpVencimento < 0 Then
                    ImpVencimento = 0
                End If
            End If

            ' A missing alta or baja becomes the fixed early date in the literal, converted from
            ' text in the client culture, before it is shown and passed to MismoMesAltaBaja.
            If IsDBNull(Dt.Rows(i).Item("FECHA_ALTA")) Then
                FechaAlta = "01/01/1900"
            Else
                FechaAlta = Dt.Rows(i).Item("FECHA_ALTA")
            End If

            If IsDBNull(Dt.Rows(i).Item("FECHA_BAJA")) Then
                FechaBaja = "01/01/1900"
            Else
                FechaBaja = Dt.Rows(i).Item("FECHA_BAJA")
            End If
            ' Obtengo los datos de horas cuadrado con Libra
            HorasPacFac = Dt.Rows(i).Item("HORAS").ToString
            ' HORAS and IMPORTE are converted from text implicitly, so the client culture's
            ' decimal mark applies.
            ImportePacFac = Dt.Rows(i).Item("IMPORTE").ToString
            'Obtengo los datos de las horas y el importe situados con el mes correctamente

            If MismoMesAltaBaja(FechaAlta, FechaBaja, FiltroFecha) Then
                ' When MismoMesAltaBaja holds, hours, amount and vencimento are replaced by the
                ' figures for the contract's days inside the month; FacturadoBruto was computed
                ' before and is not redone.
                RecalcularDatos(Dt.Rows(i).Item("CODIGO_TRABAJADOR").ToString, FiltroFecha, FechaAlta, FechaBaja, HorasPacFac, ImportePacFac, ImpVencimento)
            End If

            ' Positional, so the eleven values must follow grid_PreciosPactados' column order.
            ' Other methods read its cells by name (CODIGO, TRABAJADOR, FECALTA, FECBAJA,
            ' HORAS_MES, VENCIMENTO, BONUS, H_COMISIONES, COMISOES, NUMPROPUESTA) and cell 0 by
            ' index.
            Trabajadores = New String() {Dt.Rows(i).Item("CODIGO_TRABAJADOR").ToString,
                                         Dt.Rows(i).Item("NOMBRE").ToString,
                                         FechaAlta,
                                         FechaBaja, HorasPacFac,
                                         ImportePacFac,
                                         HorasContrato, ImpVencimento.ToString, FacturadoBruto, Dt.Rows(i).Item("HORAS_PT").ToString, Dt.Rows(i).Item("IMPORTE_PT").ToString}
            grid_PreciosPactados.Rows.Add(Trabajadores)


        Next

    End Sub
    ''' <summary>
    ''' Takes each vacation range of a centre worker that starts or ends in the FiltroFecha month
    ''' and finds that worker's rows in grid_PreciosPactados. It adjusts their BONUS cell and paints
    ''' them yellow.
    ''' </summary>
    Private Sub CargarVacaciones()
        ' Cargamos el Grid de Vacaciones para completar las horas hasta vencimento y añadir el bonus
        Dim j As Integer
        Dim Codigo_prod As String
        Dim DiasVacaciones As Integer
        Dim Sql As String
        Dim Dt As DataTable
        ' FiltroFecha must already hold the month, since this method does not rebuild it from the
        ' combos.
        Sql = "SELECT T.CODIGO_PRODUCTOR_A3,T.TRABAJADOR_ID,TV.FECHA_INICIO,TV.FECHA_FIN FROM HORARIOS.TRABAJADOR_VACACION TV
                    INNER JOIN HORARIOS.TRABAJADOR T ON (TV.TRABAJADOR_ID = T.TRABAJADOR_ID)
                    WHERE
                      (TO_CHAR(TV.FECHA_INICIO,'MMYYYY') = '" & FiltroFecha & "' OR TO_CHAR(TV.FECHA_FIN,'MMYYYY') = '" & FiltroFecha & "')
                      AND T.CENTRO_ID = " & ObtenerCodigoCentro(cbo_Instalacion.Text) & "ORDER BY T.CODIGO_PRODUCTOR_A3"
        Dt = WebService.ObtenerTabla(Sql, My.Settings.Password)
        For j = 0 To Dt.Rows.Count - 1
            ' Recorremos el grid_PreciosPactados cogiendo el código productor y buscando el mismo en el DT
            ' Necesitamos este grid porque tiene el vencimento y debemos calcular el bonus en función del vencimento
            For Each fila As DataGridViewRow In Me.grid_PreciosPactados.Rows
                Codigo_prod = fila.Cells("CODIGO").Value
                If Codigo_prod = Dt.Rows(j).Item("CODIGO_PRODUCTOR_A3").ToString Then
                    If Codigo_prod = "03603402" Or Codigo_prod = "03601903" Then
                        MsgBox("ok")
                    End If
                    'Calculamos los días de vacaciones dentro del mes
                    Dim FechaInicio As Date = Dt.Rows(j).Item("FECHA_INICIO")
                    Dim FechaFin As Date = Dt.Rows(j).Item("FECHA_FIN")
                    ' Si las fechas de vacaciones son de otros meses se ajustan al mes
                    If FechaInicio < ObtenerDiaInicial(FiltroFecha) Then
                        FechaInicio = ObtenerDiaInicial(FiltroFecha)
                    End If
                    If FechaFin > ObtenerDiaFinal(FiltroFecha) Then
                        FechaFin = ObtenerDiaFinal(FiltroFecha)
                    End If
                    ' Inclusive count of the clipped range.
                    DiasVacaciones = DateDiff(DateInterval.Day, FechaInicio, FechaFin, FirstDayOfWeek.Sunday) + 1
                    Dim ImpVencimento As Double = fila.Cells("VENCIMENTO").Value
                    ' El bonus pasa a ser lo que no ha trabajo en Portugal + las vacaciones y - el vencimento. El Bonus sería un 
                    ' Añadido del vencimento mensual en el contrato
                    ' Lo llamamos cálculo del vencimento partido por días del mes
                    Dim VencimentoProporcional As Double = Math.Round(ImpVencimento / 22 * DiasVacaciones, 2)
                    Dim VencimentoProporcionalMes As Double
                    ' Uses the clipped start, which lies in the filtered month, so this is that
                    ' month's length.
                    Dim DiasMes As Integer = Date.DaysInMonth(Year(FechaInicio), Month(FechaInicio))
                    VencimentoProporcionalMes = Math.Round((ImpVencimento / DiasMes) * (DiasMes - DiasVacaciones), 2)

                    Dim BonusAnt As Double = fila.Cells("BONUS").Value
                    'Cálculo del bonus con dias no trabajados extraordinarios.
                    fila.Cells("BONUS").Value = Math.Round(VencimentoProporcionalMes + VencimentoProporcional + BonusAnt - ImpVencimento, 2)
                    fila.DefaultCellStyle.BackColor = Yellow
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Returns contract hours and the normal and night hourly prices for a worker code in a centre,
    ''' from the contract with the latest start. No match sets all three to 0, and several matches
    ''' use the first row.
    ''' </summary>
    Private Sub ObtenerDatosTrabajador(CodTrabajador As String, CodInstalacion As String, ByRef HorasContrato As Double,
                                       ByRef PrecioHoraConvenio As Double, ByRef PrecioHoraNocturnidad As Double)
        ' Obtener las horas de contrato y los precios de la hora del último contrato del trabajador
        Dim Sql As String
        Dim Dt As DataTable
        ' The subquery compares the truncated latest start with the stored FECHA_INICIO, so a
        ' contract matches only when its start has no time part. Prices missing through the LEFT
        ' JOIN become 0 via NVL.
        Sql = "SELECT T.TRABAJADOR_ID,T.CONVENIO_ID,T.CATEGORIA_ID,NVL(C.PRECIO_HORA_NORMAL,0) PRECIO_HORA_CONVENIO,C.PRECIO_HORA_EXTRA,
                    NVL(C.PRECIO_HORA_NOCTURNA,0) PRECIO_HORA_NOCTURNA, NVL(TT.HORAS_TRANS_INDEFINIDO,0) HORAS_CONTRATO FROM HORARIOS.TRABAJADOR_LABORAL T
                    INNER JOIN HORARIOS.TRABAJADOR TT ON (T.TRABAJADOR_ID=TT.TRABAJADOR_ID)
                    LEFT JOIN HORARIOS.CONVENIO_CATEGORIA C ON (T.CONVENIO_ID=C.CONVENIO_ID AND T.CATEGORIA_ID=C.CONVENIO_CATEGORIA_ID)
                    WHERE
                      TT.CENTRO_ID=" & CodInstalacion & " AND TT.CODIGO_PRODUCTOR_A3 = '" & CodTrabajador & "' AND  
                      (T.TRABAJADOR_ID,FECHA_INICIO) IN (SELECT TRABAJADOR_ID, MAX(TRUNC(FECHA_INICIO)) FROM HORARIOS.TRABAJADOR_LABORAL GROUP BY TRABAJADOR_ID)"

        Dt = WebService.ObtenerTabla(Sql, My.Settings.Password)
        If Dt.Rows.Count > 0 Then
            HorasContrato = Dt.Rows(0).Item("HORAS_CONTRATO")
            PrecioHoraConvenio = Dt.Rows(0).Item("PRECIO_HORA_CONVENIO")
            PrecioHoraNocturnidad = Dt.Rows(0).Item("PRECIO_HORA_NOCTURNA")
        Else
            HorasContrato = 0
            PrecioHoraConvenio = 0
            PrecioHoraNocturnidad = 0
        End If
    End Sub

    ' Para obtener el vencimento 
    Private Sub ObtenerDatosVencimento(CodProductor As String, CodInstalacion As Integer, ByRef ImpVencimento As Double, ByRef Horas_Minimas_Vencimento As Double)
        ' Este Sql nos lo han pasado desde Portugal
        Dim StrSql As String
        Dim Dt As DataTable

        StrSql = "SELECT HORAS_MINIMAS,VENCIMENTO FROM SYNERO.VENCIMENTO_PT
                    WHERE
                      CODINSTALACION=" & CodInstalacion & " AND CODIGO_PRODUCTOR= '" & CodProductor & "'"
        ' Vencimento comes from HORAS_PACTADAS_GARANTIZADAS and the minimum hours from
        ' HORAS_TRANS_INDEFINIDO of the worker table, for the code in the centre. LIKE makes % or
        ' _ inside the code act as wildcards.
        StrSql = "SELECT HORAS_PACTADAS_GARANTIZADAS VENCIMENTO,HORAS_TRANS_INDEFINIDO HORAS_MINIMAS FROM HORARIOS.TRABAJADOR
                    WHERE
                      CENTRO_ID = " & CodInstalacion & " AND CODIGO_PRODUCTOR_A3 LIKE '" & CodProductor & "'"
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)

        ' The first row is used and the amount is rounded to cents; no row gives 0 for both.
        If Dt.Rows.Count > 0 Then
            ImpVencimento = Math.Round(CDbl(Dt.Rows(0).Item("VENCIMENTO")), 2)
            Horas_Minimas_Vencimento = Dt.Rows(0).Item("HORAS_MINIMAS")
        Else
            ImpVencimento = 0
            Horas_Minimas_Vencimento = 0
        End If

    End Sub
    ''' <summary>
    ''' Deletes this month's extra-hour rows for the centre's workers whose CONCEPTO_LIBRA is NULL
    ''' or 188, then lists the extra hours returned by CargarHorasExtraPT.
    ''' </summary>
    Private Sub CargarGridHorasExtras()
        ' Generar el Grid de Horas Extras y hay que componerlo con la tablas locales del Servicio
        FiltroFecha = ObtenerMesCombo() + ObtenerAnhoCombo()
        Dim Sql As String
        Dim Dt As DataTable
        Dim Trabajadores(4) As String
        'Obtener la instalación para poder filtrar
        Dim CodInstalacion As String = ObtenerCodigoCentro(cbo_Instalacion.Text)
        'Eliminar antes las horas extras insertadas anteriormente
        Sql = "DELETE TRABAJADOR_HORAS_EXTRA 
                    WHERE 
                       CODIGO_TRABAJADOR IN 
                       (SELECT CODIGO_PRODUCTOR_A3 FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID IN (" & CodInstalacion & ")) AND TO_CHAR(FECHA,'MMYYYY')='" & FiltroFecha & "' 
                       AND (CONCEPTO_LIBRA IS NULL OR CONCEPTO_LIBRA IN (188))"
        ' The delete runs before the service call, so rows left by an earlier refresh of the same
        ' month and centre are gone when the list is built; rows with other concept values stay.
        WebService.InsercionUpdate(Sql, My.Settings.Password)
        Dt = WebService.CargarHorasExtraPT(FiltroFecha, CodInstalacion, My.Settings.Password)
        Grid_Extra.Rows.Clear()
        Dim DNI As String
        For i = 0 To Dt.Rows.Count - 1
            'Obtención del NIF a partir del código del productor
            DNI = ObtenerDNITrabajadorBD(Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString)
            ' Cell 0 holds the worker code that ObtenerHorasExtra matches; its HORAS_EXTRA and
            ' IMP_EXTRA columns are read back by name.
            Trabajadores = New String() {Dt.Rows(i).Item("CODIGO_PRODUCTOR").ToString,
                                         ObtenerNombreTrabajadorBD(DNI),
                                         ObtenerNombreCentroBD(Dt.Rows(i).Item("CENTRO_ID").ToString),
                                         Dt.Rows(i).Item("HORAS_EXTRA").ToString,
                                         Dt.Rows(i).Item("PRECIO_EXTRA").ToString}
            Grid_Extra.Rows.Add(Trabajadores)

        Next
    End Sub

    ''' <summary>
    ''' True when the service's profile for the user equals Perfil; CByte throws if the returned
    ''' value is not a number from 0 to 255.
    ''' </summary>
    Private Function ComprobarPerfilUsuario(CodUsuario As Integer, Perfil As Byte) As Boolean

        'Comprobamos si el usuario tiene el perfil indicado
        If CByte(WebService.ObtenerPerfilUsuario(CodUsuario, My.Settings.Password)) = Perfil Then
            ComprobarPerfilUsuario = True
        Else
            ComprobarPerfilUsuario = False
        End If
    End Function

    Private Sub Cmd_DetallePrecioPactado_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DetallePrecioPactado.Click
        'Llamo al formulario que me genera el detalle de los precios pactados
        Dim f As DetallePactadosPT
        f = New DetallePactadosPT
        ' Needs a current row in grid_PreciosPactados, whose cell 0 is the worker code. The month
        ' passed is FiltroFecha from the last refresh, not the combos as they stand now.
        f.EstablecerCodProductor(grid_PreciosPactados.CurrentRow.Cells(0).Value)
        f.EstablecerMes(FiltroFecha)
        f.ShowDialog()
        f = Nothing
    End Sub

    Private Sub Cmd_HorasSemana_Click(sender As System.Object, e As System.EventArgs)
        ' Mostramos un detalle de las horas trabajadas por día del trabajador seleccionado
        'Llamo al formulario que me genera el Calendario
        Dim Tr As DetalleTrabajador
        Tr = New DetalleTrabajador
        Tr.EstablecerInstalacion(ObtenerCodigoCentro(cbo_Instalacion.Text))
        ' Opens the day-by-day schedule for the selected pacted row, passing the current moment as
        ' the second argument.
        Tr.EstablecerTrabajador(grid_PreciosPactados.CurrentRow.Cells(0).Value, Now(), FiltroFecha)

        Tr.ShowDialog()

    End Sub

    Private Sub cmd_VerDetalleHNocturnidad_Click(sender As System.Object, e As System.EventArgs) Handles cmd_VerDetalleHNocturnidad.Click
        'Llamo al formulario que me genera el detalle de las horas de nocturnidad
        Dim f As DetalleNocturnidad
        f = New DetalleNocturnidad
        ' The month is rebuilt from the combos here, so it can differ from the month the grid was
        ' loaded with if the combos changed since.
        Dim MesAnho As String = ObtenerMesCombo() + ObtenerAnhoCombo()
        f.EstablecerCodProductor(Grid_Nocturnidad.CurrentRow.Cells(0).Value)
        f.EstablecerMes(MesAnho)
        f.ShowDialog()
        f = Nothing
    End Sub
    Private Sub cmd_DetalleFestivos_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DetalleFestivos.Click
        'Llamo al formulario que me muestra el detalle diario de los festivos de un trabajador
        Dim FestivosDetalle As DetalleFestivos
        FestivosDetalle = New DetalleFestivos
        Dim MesAnho As String = ObtenerMesCombo() + ObtenerAnhoCombo()
        'Se establece el codProductor y el Mes
        FestivosDetalle.EstablecerCodProductor(gridFestivos.CurrentRow.Cells(0).Value)
        FestivosDetalle.EstablecerMes(MesAnho)
        FestivosDetalle.ShowDialog()
        FestivosDetalle = Nothing

    End Sub
    Private Sub cmd_PlusAlimentacion_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PlusAlimentacion.Click
        'Llamo al formulario que me muestra los días del mes en que el trabajador seleccionado hizo más de 5 horas
        Dim PlusAlimentacion As New DetallePlusAlimentacion
        ' Worker code comes from the selected pacted row and the month from the combos.
        PlusAlimentacion.EstablecerCodProductor(grid_PreciosPactados.CurrentRow.Cells(0).Value)
        PlusAlimentacion.EstablecerMes(ObtenerMesCombo() + ObtenerAnhoCombo())
        PlusAlimentacion.ShowDialog()
    End Sub
    Private Sub cmd_DetalleAusencias_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DetalleAusencias.Click
        'Llamo al formulario que me muestra el detalle diario de las Ausencias Injustificadas de un trabajador
        Dim AusenciasDetalle As DetalleAusencias
        AusenciasDetalle = New DetalleAusencias
        Dim MesAnho As String = ObtenerMesCombo() + ObtenerAnhoCombo()
        'Se establece el codProductor y el Mes
        AusenciasDetalle.EstablecerCodProductor(gridAusencias.CurrentRow.Cells(0).Value)
        AusenciasDetalle.EstablecerMes(MesAnho)
        AusenciasDetalle.ShowDialog()
        AusenciasDetalle = Nothing

    End Sub
    Private Sub cmd_ExportarExcel_Click(sender As System.Object, e As System.EventArgs) Handles cmd_ExportarExcel.Click
        Dim MesAnho As String = ObtenerMesCombo() + ObtenerAnhoCombo()
        Dim CodInstalacion As Integer = ObtenerCodigoCentro(cbo_Instalacion.Text)
        ' Exports the grids as they stand, but names the file after the combos' month and centre,
        ' which can differ from the last refresh.
        GenerarCSV_Nomina(MesAnho, CodInstalacion)
    End Sub
    Private Sub cmd_HorarioSemanal_Click(sender As System.Object, e As System.EventArgs) Handles cmd_HorarioSemanal.Click
        'Mostramos un detalle de las horas trabajadas por día del trabajador seleccionado
        'Llamo al formulario que me genera el Calendario
        Dim Tr As DetalleTrabajador
        Tr = New DetalleTrabajador
        Tr.EstablecerInstalacion(ObtenerCodigoCentro(cbo_Instalacion.Text))
        ' Same as Cmd_HorasSemana_Click except that the worker name cell is passed as the second
        ' argument.
        Tr.EstablecerTrabajador(grid_PreciosPactados.CurrentRow.Cells(0).Value, grid_PreciosPactados.CurrentRow.Cells(1).Value, FiltroFecha)

        Tr.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sends every row of grid_PreciosPactados through InsertarEnvioUnicoPT with proposal number 1
    ''' and writes that number back into the row; the message reports how many rows went through.
    ''' </summary>
    Private Sub cmd_Enviar_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Enviar.Click
        ' Recorre el Grid y va subiendo los datos mostrados
        Dim NumPropuesta As Long
        Dim j As Long
        Dim Fecha As Date
        Dim CodInstalacion As Integer = ObtenerCodigoCentro(cbo_Instalacion.Text)

        j = 0

        For i = 0 To grid_PreciosPactados.Rows.Count - 1
            'Actualizamos tabla de envio unico con el id de envio
            Fecha = "01" + "/" + ObtenerMesCombo() + "/" + ObtenerAnhoCombo()
            NumPropuesta = 1
            ' The month-year argument is rebuilt from the combos on each pass, not taken from
            ' FiltroFecha.
            InsertarEnvioUnicoPT(CodInstalacion, grid_PreciosPactados.Rows(i).Cells("CODIGO").Value, NumPropuesta, ObtenerMesCombo() + ObtenerAnhoCombo(),
                               grid_PreciosPactados.Rows(i).Cells("HORAS_MES").Value, grid_PreciosPactados.Rows(i).Cells("VENCIMENTO").Value,
                             grid_PreciosPactados.Rows(i).Cells("BONUS").Value,
                             grid_PreciosPactados.Rows(i).Cells("H_COMISIONES").Value, grid_PreciosPactados.Rows(i).Cells("COMISOES").Value)

            grid_PreciosPactados.Rows(i).Cells("NUMPROPUESTA").Value = NumPropuesta
            j = j + 1
        Next
        MsgBox(j & " Horarios Validados", MsgBoxStyle.OkCancel)

    End Sub
    ''' <summary>
    ''' Writes one semicolon-separated line per row of grid_PreciosPactados to
    ''' c:\temp\Nomina_&lt;centre&gt;_&lt;MMYYYY&gt;.csv. Each line combines that row's cells with
    ''' figures looked up in the other grids, or recomputed when MismoMesAltaBaja flags the contract
    ''' dates.
    ''' </summary>
    Public Sub GenerarCSV_Nomina(FiltroFecha As String, CodInstalacion As Integer)
        Dim sb As StringBuilder = New StringBuilder
        Dim objWriter As StreamWriter
        Dim linea As String
        Dim Ruta As String
        Dim NombreFic As String
        Dim HorasExtra As Double
        Dim ImpExtra As Double
        Dim HorasNocturnidad As Double
        Dim ImpNocturnidad As Double
        Dim HorasAusenciasNoRemuneradas As Double
        Dim ImpAusenciasNoRemuneradas As Double
        Dim HorasFestivos As Double
        Dim ImpFestivos As Double
        Dim GastosDesplazamientos As Double
        Dim DiasVacaciones As Integer
        Dim CodPTrabajador As String

        ' The header has 22 fields, and every data line must keep the same count and order.
        Dim Titulo As String = "Nº Funcionário;Fecha de Admisión;Trabajador;Horas;Vencimento Base;Horas nocturnidad;Importe Horas Nocturnidad; Ausencias No remuneradas (horas);"
        Titulo = Titulo + "Ausencias no remuneradas(€);Ausencia Justificada; Ausencia Remunerada (Horas); Baixa Médica (días); Baixa observação; Dias úteis de férias gozados no mês;"
        Titulo = Titulo + "Bonus;Comissiones(unid);Comissiones(eur);Horas Extra(Horas); Horas Extra(€);Feriados(Horas);Feriados(€);Desplazamiento(€)"
        sb.AppendLine(Titulo)
        Dim utf8_encoder As System.Text.UTF8Encoding
        For Each Fila As System.Windows.Forms.DataGridViewRow In grid_PreciosPactados.Rows
            ' The ByRef totals are reused across rows; each Obtener helper sets them for the
            ' current worker, with 0 when nothing matches.
            CodPTrabajador = Fila.Cells("CODIGO").Value
            'Obtenemos las horas de nocturnidad
            ObtenerHorasNocturnidad(CodPTrabajador, HorasNocturnidad, ImpNocturnidad, Fila.Cells("FECALTA").Value, Fila.Cells("FECBAJA").Value)
            'Obtenemos las ausencias de la nomina
            ObtenerAusencianoRemunerada(CodPTrabajador, HorasAusenciasNoRemuneradas, ImpAusenciasNoRemuneradas, Fila.Cells("FECALTA").Value, Fila.Cells("FECBAJA").Value)
            'Obtenemos las horas extra
            ObtenerHorasExtra(CodPTrabajador, HorasExtra, ImpExtra, Fila.Cells("FECALTA").Value, Fila.Cells("FECBAJA").Value)
            'Obtenemos los Festivos Trabajados por el trabajador
            ObtenerFestivos(CodPTrabajador, HorasFestivos, ImpFestivos)
            DiasVacaciones = ObtenerDiasVacaciones(CodPTrabajador, FiltroFecha)
            GastosDesplazamientos = ObtenerGastosDesplazamiento(CodPTrabajador)
            linea = CodPTrabajador & ";" & Fila.Cells("FECALTA").Value & ";" & Fila.Cells("TRABAJADOR").Value & ";" & Fila.Cells("HORAS_MES").Value & ";" & Fila.Cells("VENCIMENTO").Value & ";"
            ' The "; ; ; ; ;" part leaves four fields holding a single space, under the justified
            ' absence, paid absence and two medical leave columns. Numbers are written in the
            ' client culture, so a comma decimal does not clash with the semicolon.
            linea = linea & HorasNocturnidad & ";" & ImpNocturnidad & ";" & HorasAusenciasNoRemuneradas & ";" & ImpAusenciasNoRemuneradas & "; ; ; ; ;"
            linea = linea & DiasVacaciones & ";" & Fila.Cells("BONUS").Value & ";" & Fila.Cells("H_COMISIONES").Value & ";" & Fila.Cells("COMISOES").Value & ";"
            linea = linea & HorasExtra & ";" & ImpExtra & ";" & HorasFestivos & ";" & ImpFestivos & ";" & GastosDesplazamientos
            sb.AppendLine(linea)
        Next
        NombreFic = "Nomina_" & CodInstalacion & "_" & FiltroFecha & ".csv"
        Ruta = "c:\temp\" & NombreFic

        ' UTF8Encoding(True) writes a byte order mark at the start, and append False makes the
        ' StreamWriter overwrite any file of that name.
        utf8_encoder = New System.Text.UTF8Encoding(True)
        objWriter = New StreamWriter(Ruta, False, utf8_encoder)
        ' WriteLine adds a line break after the builder's own final one, so the file ends with an
        ' empty line.
        objWriter.WriteLine(sb.ToString)
        objWriter.Flush()

        objWriter.Dispose()
        'Pregunto si existe 
        If System.IO.File.Exists(Ruta) = True Then
            MessageBox.Show("Fichero generado correctamente", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("El archivo no se ha generado correctamente o no existe.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the centre's rows in HORARIOS.TRABAJADOR_CONTRATO_LIBRA with the contract periods
    ''' that overlap the combos' month. It also sets FiltroFecha for the steps that follow in the
    ''' refresh.
    ''' </summary>
    Private Sub CrearTablaAltaBajaContratos()
        'Crear la tabla con las fechas de alta y baja de contratos
        Dim StrSql As String
        Dim Sql As String
        'Primero borro los datos de la instalación
        StrSql = "DELETE HORARIOS.TRABAJADOR_CONTRATO_LIBRA WHERE CODIGO_TRABAJADOR IN (SELECT CODIGO_PRODUCTOR_A3 FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID=" & ObtenerCodigoCentro(cbo_Instalacion.Text) & ")"
        WebService.InsercionUpdate(StrSql, My.Settings.Password)
        ' Built from "01/MM/YYYY" text, so the conversion needs a day-first client culture.
        Dim FechaInicio As Date = "01" + "/" + ObtenerMesCombo() + "/" + ObtenerAnhoCombo()
        FechaInicio = ObtenerPrimerDiaMes(FechaInicio)
        Dim FechaFin As Date = ObtenerUltimoDiaMes(FechaInicio)
        FiltroFecha = ObtenerMesCombo() + ObtenerAnhoCombo()
        Dim Campo As String = "FECHA_BAJA"

        ' Visualiza los contratos a partir del día 1 del mes del servicio en adelante ya que no tiene sentido visualizar
        ' Contratos finalizados fuera del mes que está computando
        StrSql = "SELECT CODIGO_TRABAJADOR,FECHA_ALTA," & Campo & " FROM ( SELECT CODIGO_TRABAJADOR, MAX(FECHA_VALIDEZ) FECHA_ALTA,  (SELECT MIN(FECHA_VALIDEZ) FROM LIBRA.RH_TRABAJADOR_ALTA_BAJA B  WHERE A.CODIGO_TRABAJADOR=B.CODIGO_TRABAJADOR AND TIPO_FECHA='B' AND FECHA_VALIDEZ >=(SELECT MAX(FECHA_VALIDEZ) FROM LIBRA.RH_TRABAJADOR_ALTA_BAJA AA WHERE AA.CODIGO_TRABAJADOR=A.CODIGO_TRABAJADOR AND TIPO_FECHA='A' AND FECHA_VALIDEZ< " & ObtenerFechaOracle(FechaInicio) & ")) FECHA_BAJA FROM LIBRA.RH_TRABAJADOR_ALTA_BAJA A WHERE  CODIGO_TRABAJADOR IN (SELECT CODIGO_PRODUCTOR FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID=" & ObtenerCodigoCentro(cbo_Instalacion.Text) & ") AND  TIPO_FECHA ='A' AND FECHA_VALIDEZ < " & ObtenerFechaOracle(FechaInicio) & " 
                   AND( 
                   CODIGO_TRABAJADOR IN (Select CODIGO_PRODUCTOR FROM HORARIOS.TRABAJADOR_HORAS_SEMANALES WHERE TO_CHAR(FECHA_INICIO,'MMYYYY')='" & FiltroFecha & "' OR TO_CHAR(FECHA_FIN,'MMYYYY')='" & FiltroFecha & "')
                   OR
                   CODIGO_TRABAJADOR IN (  SELECT CODIGO_PRODUCTOR FROM HORARIOS.PROMEDIO_VACACIONES WHERE TO_CHAR(FECHA,'MMYYYY')='" & FiltroFecha & "' GROUP BY CODIGO_PRODUCTOR )
                   )
                   GROUP BY CODIGO_TRABAJADOR ) WHERE FECHA_BAJA IS NULL OR FECHA_BAJA >= " & ObtenerFechaOracle(FechaInicio)

        ' A contract counts when it starts on or before the month's last day and ends on or after
        ' its first day, so one running from the 20th of the previous month to the 5th of this one
        ' qualifies. A NULL FECHA_FIN fails the comparison, so open-ended contracts are not
        ' copied. Grouping drops duplicate periods after truncation.
        StrSql = "SELECT T.CODIGO_PRODUCTOR_A3 CODIGO_TRABAJADOR,TRUNC(TL.FECHA_INICIO) FECHA_ALTA,TRUNC(TL.FECHA_FIN) FECHA_BAJA FROM HORARIOS.TRABAJADOR_LABORAL TL
                    INNER JOIN HORARIOS.TRABAJADOR T ON (T.TRABAJADOR_ID=TL.TRABAJADOR_ID)
                    WHERE
                      TRUNC(TL.FECHA_INICIO) <= " & ObtenerFechaOracle(FechaFin) & " AND TRUNC(TL.FECHA_FIN) >= " & " " & ObtenerFechaOracle(FechaInicio) & "  AND
                      T.CENTRO_ID= " & ObtenerCodigoCentro(cbo_Instalacion.Text) & " AND NOT T.CODIGO_PRODUCTOR_A3 IS NULL 
                    GROUP BY  T.CODIGO_PRODUCTOR_A3,TRUNC(TL.FECHA_INICIO),TRUNC(TL.FECHA_FIN) "
        ' INSERT ... SELECT runs as a single statement on the database side.
        Sql = "INSERT INTO HORARIOS.TRABAJADOR_CONTRATO_LIBRA(CODIGO_TRABAJADOR,FECHA_ALTA,FECHA_BAJA) " + StrSql
        WebService.InsercionUpdate(Sql, My.Settings.Password)

    End Sub

    ''' <summary>
    ''' Prorates the vencimento to the contract days inside the selected month and replaces hours
    ''' and amount with the totals for those days. FechaAlta and FechaBaja are ByVal, so clipping
    ''' them does not change the caller's values.
    ''' </summary>
    Private Sub RecalcularDatos(CodTrabajador As String, FiltroFecha As String, FechaAlta As Date, FechaBaja As Date, ByRef HorasPeriodo As Double, ByRef ImportePeriodo As Double, ByRef ImpVencimento As Double)
        ' Recalculamos los datos del trabajador cuando cambia de contrato en mitad de un mes que ha computado Libra
        Dim FechaInicioMes As Date = New Date(ObtenerAnhoCombo(), ObtenerMesCombo(), 1)
        ' First day of the next month minus one day gives the month's last day.
        Dim FechaFinMes As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, FechaInicioMes))

        ' Primero situamos la fecha alta dentro del mes y la fecha baja del mes
        ' Luego calculamos las horas contrato
        If FechaAlta < FechaInicioMes Then
            FechaAlta = FechaInicioMes
        End If
        If FechaBaja > FechaFinMes Then
            FechaBaja = FechaFinMes
        End If

        'Recalcular el importe del Vencimento de forma proporcional a los días del contrato dentro del mes
        Dim DiasMes As Integer = DateDiff(DateInterval.Day, FechaInicioMes, FechaFinMes, FirstDayOfWeek.Sunday) + 1
        Dim DiasContrato As Integer = DateDiff(DateInterval.Day, FechaAlta, FechaBaja, FirstDayOfWeek.Sunday) + 1
        ' Example: in a 30-day month a contract from the 11th to the 20th gives 10 days, and a
        ' vencimento of 600 becomes 600 * 10 / 30 = 200.00.
        ImpVencimento = Math.Round(ImpVencimento * (DiasContrato / DiasMes), 2)

        'Recalcular las horas y el importe basado en los minutos trabajados en las fechas correctas
        CalcularHorasImporte(CodTrabajador, FechaAlta, FechaBaja, HorasPeriodo, ImportePeriodo)


    End Sub
    ''' <summary>
    ''' Sums hours and amount from HORARIOS.CUADRO_PROMEDIOS_DETALLE for one worker code of the
    ''' centre between two dates, both bounds at midnight, truncating to two decimals. No row gives
    ''' 0 for both, and when the code maps to several TRABAJADOR_ID the first group is used.
    ''' </summary>
    Private Sub CalcularHorasImporte(CodTrabajador As String, FechaAlta As Date, FechaBaja As Date, ByRef HorasPeriodo As Double, ByRef ImportePeriodo As Double)
        Dim StrSql As String
        Dim Dt As DataTable
        StrSql = "SELECT CC.CODIGO_PRODUCTOR, CC.TRABAJADOR_ID, TRUNC(SUM(CC.HORAS), 2) AS HORAS, TRUNC(SUM(CC.TOTAL), 2) AS IMPORTE
                    FROM HORARIOS.CUADRO_PROMEDIOS_DETALLE CC 
                    WHERE 
                      CC.CODIGO_PRODUCTOR IN 
                      (SELECT CODIGO_PRODUCTOR_A3 FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID = " & ObtenerCodigoCentro(cbo_Instalacion.Text) & ")
                      AND CC.FECHA >= TO_DATE('" & FechaAlta.ToString("dd/MM/yyyy") & "','DD/MM/YYYY')
                      AND CC.FECHA <= TO_DATE('" & FechaBaja.ToString("dd/MM/yyyy") & "','DD/MM/YYYY')
                      AND CC.CODIGO_PRODUCTOR LIKE '" & CodTrabajador & "' 
                    GROUP BY CC.CODIGO_PRODUCTOR, CC.TRABAJADOR_ID"
        Dt = WebService.ObtenerTabla(StrSql, My.Settings.Password)
        If Dt.Rows.Count > 0 Then
            HorasPeriodo = Dt.Rows(0).Item("HORAS")
            ImportePeriodo = Dt.Rows(0).Item("IMPORTE")
        Else
            HorasPeriodo = 0
            ImportePeriodo = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns night hours and amount for one worker. They are recomputed from the contract dates
    ''' when MismoMesAltaBaja holds, otherwise copied from the worker's Grid_Nocturnidad row.
    ''' Finding that row also selects it and scrolls the grid to it.
    ''' </summary>
    Private Sub ObtenerHorasNocturnidad(CodigoTrabajador As String, ByRef HorasNocturnidad As Double,
                                        ByRef ImpNocturnidad As Double, FechaAlta As Date, FechaBaja As Date)
        'Obtenemos las horas de nocturnidad del trabajador en el mes
        Dim Fila As DataGridViewRow = Nothing
        If MismoMesAltaBaja(FechaAlta, FechaBaja, FiltroFecha) Then
            ObtenerHorasNocturnidadFechas(CodigoTrabajador, FechaAlta, FechaBaja, HorasNocturnidad, ImpNocturnidad)
        Else
            'Buscamos en el grid las horas y el importe
            For Each FilaGrid As DataGridViewRow In Grid_Nocturnidad.Rows
                ' Skips the grid's new-row placeholder and compares cell 0 as text with the code.
                If Not FilaGrid.IsNewRow Then
                    Dim cellValue As Object = FilaGrid.Cells(0).Value
                    If cellValue IsNot Nothing Then
                        If cellValue.ToString() = CodigoTrabajador Then
                            Fila = FilaGrid
                            Exit For
                        End If
                    End If
                End If
            Next
            If Not Fila Is Nothing Then
                Fila.Selected = True
                Grid_Nocturnidad.FirstDisplayedScrollingRowIndex = Fila.Index
                ' Read from the HORAS and IMP columns; no matching row leaves both at 0.
                HorasNocturnidad = Fila.Cells("HORAS").Value
                ImpNocturnidad = Fila.Cells("IMP").Value
            Else
                HorasNocturnidad = 0
                ImpNocturnidad = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same two-level query as CargarGridNocturnidad, restricted to the worker code and to the
    ''' contract dates instead of the whole month.
    ''' </summary>
    Private Sub ObtenerHorasNocturnidadFechas(CodigoTrabajador As String, FechaAlta As Date, FechaBaja As Date, ByRef HorasNocturnidad As Double, ByRef ImpNocturnidad As Double)
        'Obtenemos las horas de nocturnidad del trabajador entre las fechas de su contrato
        Dim Sql As String
        Dim Dt As DataTable

        Sql = "SELECT N.CODIGO_PRODUCTOR,TO_CHAR(N.FECHA,'DD/MM/YYYY') FECHA,I.ALIAS,HORAS FROM HORAS_NOCTURNIDAD_DETALLE@HORARIOS N
                    INNER JOIN TRABAJADOR@HORARIOS T ON (T.TRABAJADOR_ID=N.TRABAJADOR_ID)
                    INNER JOIN INSTALACIONES I ON (I.CODINSTALACION=T.CENTRO_ID)
                    WHERE
                        T.CENTRO_ID = " & ObtenerCodigoCentro(cbo_Instalacion.Text) & " AND 
                        FECHA >= TO_DATE('" & FechaAlta.ToString("dd/MM/yyyy") & "','DD/MM/YYYY') AND 
                        FECHA <=  TO_DATE('" & FechaBaja.ToString("dd/MM/yyyy") & "','DD/MM/YYYY') AND
                        T.CODIGO_PRODUCTOR_A3 LIKE '" & CodigoTrabajador & "'
                    GROUP BY TO_CHAR(N.FECHA,'DD/MM/YYYY'),I.ALIAS,HORAS,N.CODIGO_PRODUCTOR"

        Sql = "SELECT CODIGO_PRODUCTOR,NVL(SUM(HORAS),0) HORAS FROM 
                    (" & Sql & ") 
                    GROUP BY CODIGO_PRODUCTOR"
        Dt = WebService.ObtenerTabla(Sql, My.Settings.Password)
        If Dt.Rows.Count > 0 Then
            HorasNocturnidad = Dt.Rows(0).Item("HORAS")
            ' Se obtiene el precio de la hora nocturna del trabajador
            ObtenerDatosTrabajador(Dt.Rows(0).Item("CODIGO_PRODUCTOR").ToString, ObtenerCodigoCentro(cbo_Instalacion.Text), 0, 0, ImpNocturnidad)
            ' ImpNocturnidad first receives the night price from ObtenerDatosTrabajador and is
            ' then overwritten with hours times price, so 8 hours at 1.20 gives 9.60.
            ImpNocturnidad = Math.Round(HorasNocturnidad * ImpNocturnidad, 2)
        Else
            HorasNocturnidad = 0
            ImpNocturnidad = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns unpaid absence hours and amount. They are recomputed for the contract dates when
    ''' MismoMesAltaBaja holds, otherwise read from gridAusencias' HORAS_AUSENCIA and
    ''' IMPORTE_AUSENCIA cells. Both start at 0, so a worker without a row exports zeros.
    ''' </summary>
    Private Sub ObtenerAusencianoRemunerada(CodigoTrabajador As String, ByRef HorasAusencianoRemunerada As Double,
                                            ByRef ImpAusenciasnoRemunerada As Double, FechaAlta As Date, FechaBaja As Date)
        'Obtenemos las ausencias no remuneradas del trabajador en el mes
        Dim Fila As DataGridViewRow = Nothing
        ImpAusenciasnoRemunerada = 0
        HorasAusencianoRemunerada = 0
        If MismoMesAltaBaja(FechaAlta, FechaBaja, FiltroFecha) Then
            ' The callee takes amount before hours, the reverse of this method's parameters, and
            ' the arguments follow the callee's order.
            ObtenerHorasAusencianoRemunerada(CodigoTrabajador, FechaAlta, FechaBaja, ImpAusenciasnoRemunerada, HorasAusencianoRemunerada)
        Else
            'Buscamos en el grid las horas y el importe
            For Each Fila In gridAusencias.Rows()
                If Not Fila.IsNewRow Then
                    Dim cellValue As Object = Fila.Cells(0).Value
                    If cellValue IsNot Nothing Then
                        If cellValue.ToString() = CodigoTrabajador Then
                            HorasAusencianoRemunerada = Fila.Cells("HORAS_AUSENCIA").Value
                            ImpAusenciasnoRemunerada = Fila.Cells("IMPORTE_AUSENCIA").Value
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub ObtenerHorasAusencianoRemunerada(CodigoTrabajador As String, FechaAlta As Date, FechaBaja As Date, ByRef ImpAusenciasnoRemunerada As Double, ByRef HorasAusencianoRemunerada As Double)
        'Obtenemos las ausencias no remuneradas del trabajador entre las fechas de su contrato
        CodInstalacion = ObtenerCodigoCentro(cbo_Instalacion.Text)
        Dim Dt As DataTable
        Dim Sql As String
        ' Same absence filter as CargarGridAusencias, limited to one worker code and to the
        ' contract dates instead of the whole month.
        Sql = "SELECT CODIGO_PRODUCTOR,NVL(SUM(HORAS),0) HORAS,NVL(SUM(TOTAL),0) IMPORTE FROM 
                    (
                       Select A.CENTRO_ID, trunc(P.FECHA) FECHA, T.TRABAJADOR_ID,T.CODIGO_PRODUCTOR_A3 CODIGO_PRODUCTOR, A.ACTIVIDAD_ID ACTIVIDAD_ID, A.NOMBRE ACTIVIDAD,REPLACE (to_char(TA.PRECIO_HORA), '.',',') PRECIO_HORA , 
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
                       and T.CODIGO_PRODUCTOR_A3 LIKE '" & CodigoTrabajador & "'
                       And  T.TRABAJADOR_ID=TA.TRABAJADOR_ID
                       And P.ACTIVIDAD_ID = TA.ACTIVIDAD_ID 
                       And P.FECHA >= TO_DATE('" & FechaAlta.ToString("dd/MM/yyyy") & "','DD/MM/YYYY') 
                       And P.FECHA <= TO_DATE('" & FechaBaja.ToString("dd/MM/yyyy") & "','DD/MM/YYYY') 
                       And TA.TRABAJADOR_ID  Not In (Select T.TRABAJADOR_ID FROM TRABAJADOR_VACACION@HORARIOS V1 WHERE T.TRABAJADOR_ID = V1.TRABAJADOR_ID And TRUNC(P.FECHA) BETWEEN  V1.FECHA_INICIO And V1.FECHA_FIN)
                       And  TA.ACTIVIDAD_ID = A.ACTIVIDAD_ID AND TA.PRECIO_HORA > 0 AND A.CENTRO_ID=" & CodInstalacion & "
                     GROUP BY A.CENTRO_ID,  trunc(P.FECHA), T.TRABAJADOR_ID, T.CODIGO_PRODUCTOR_A3, A.ACTIVIDAD_ID,A.NOMBRE, TA.PRECIO_HORA
                     )
                     GROUP BY CODIGO_PRODUCTOR"
        Dt = WebService.ObtenerTabla(Sql, My.Settings.Password)
        ' Takes the first row; no row gives 0 for both.
        If Dt.Rows.Count > 0 Then
            ImpAusenciasnoRemunerada = Dt.Rows(0).Item("IMPORTE")
            HorasAusencianoRemunerada = Dt.Rows(0).Item("HORAS")
        Else
            ImpAusenciasnoRemunerada = 0
            HorasAusencianoRemunerada = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns extra hours and amount: recomputed for the contract dates when MismoMesAltaBaja
    ''' holds, otherwise taken from Grid_Extra's HORAS_EXTRA and IMP_EXTRA cells, with 0 when the
    ''' worker has no row.
    ''' </summary>
    Private Sub ObtenerHorasExtra(CodigoTrabajador As String, ByRef HorasExtra As Double, ByRef impExtra As Double, FechaAlta As Date, FechaBaja As Date)
        'Obtenemos las Horas Extra Trabajadas por el Trabajador en el mes
        Dim Fila As DataGridViewRow = Nothing
        impExtra = 0
        HorasExtra = 0
        If MismoMesAltaBaja(FechaAlta, FechaBaja, FiltroFecha) Then
            ' The callee takes amount before hours, and the arguments follow that order.
            ObtenerHorasExtraFechas(CodigoTrabajador, FechaAlta, FechaBaja, impExtra, HorasExtra)
        Else
            'Buscamos en el grid las horas y el importe
            For Each Fila In Grid_Extra.Rows()
                If Not Fila.IsNewRow Then
                    Dim cellValue As Object = Fila.Cells(0).Value
                    If cellValue IsNot Nothing Then
                        If cellValue.ToString() = CodigoTrabajador Then
                            HorasExtra = Fila.Cells("HORAS_EXTRA").Value
                            impExtra = Fila.Cells("IMP_EXTRA").Value
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub ObtenerHorasExtraFechas(CodigoTrabajador As String, FechaAlta As Date, FechaBaja As Date, ByRef impExtra As Double, ByRef HorasExtra As Double)
        ' Extra hours are sessions with the worker in slot 3 of PLANIFICACION_SALA, for the code,
        ' the centre's workers and the contract dates. Activities in area 1 or whose
        ' AGRUPACIONES_PERTENECE contains 1955 pay the hourly price once whatever the duration;
        ' others pay hours times price times 1.5. Example: 90 minutes at price 10 give 1.50 hours
        ' and 22.50, or 10 in the first group.
        Dim Sql As String
        Dim Dt As DataTable
        ' Obtener las horas extras con fechas de trabajo del trabajador
        Sql = "SELECT T.CODIGO_PRODUCTOR_A3 AS CODIGO_PRODUCTOR,FECHA,ROUND(DURACION / 60, 2) AS HORAS_EXTRA,
                    CASE 
                      WHEN 
                         A.ACTIVIDAD_ID IN (SELECT ACTIVIDAD_ID FROM HORARIOS.ACTIVIDAD WHERE AREA_ID = 1)
                         OR A.ACTIVIDAD_ID IN (SELECT ACTIVIDAD_ID FROM HORARIOS.ACTIVIDAD WHERE AGRUPACIONES_PERTENECE LIKE '%1955%') 
                      THEN NVL(A.PRECIO_HORA, 0) 
                      ELSE ROUND((DURACION / 60) * NVL(A.PRECIO_HORA, 0) * 1.5, 2)
                      END AS PRECIO_EXTRA,
                      T.CENTRO_ID 
                    FROM HORARIOS.PLANIFICACION_SALA P   
                    INNER JOIN HORARIOS.TRABAJADOR T ON T.TRABAJADOR_ID = P.TRABAJADOR3_ID   
                    INNER JOIN HORARIOS.TRABAJADOR_ACTIVIDAD A  ON A.TRABAJADOR_ID = P.TRABAJADOR3_ID AND A.ACTIVIDAD_ID = P.ACTIVIDAD_ID   
                    WHERE
                       T.CODIGO_PRODUCTOR_A3 LIKE '" & CodigoTrabajador & "' 
                       AND P.TRABAJADOR3_ID IS NOT NULL AND P.TRABAJADOR3_ID <> 0  AND T.CODIGO_PRODUCTOR_A3 NOT LIKE '0' 
                       AND T.CODIGO_PRODUCTOR_A3 IS NOT NULL  
                       AND T.CODIGO_PRODUCTOR_A3 IN (SELECT CODIGO_PRODUCTOR_A3 FROM HORARIOS.TRABAJADOR WHERE CENTRO_ID IN (" & ObtenerCodigoCentro(cbo_Instalacion.Text) & ")) 
                       AND FECHA >= TO_DATE('" & FechaAlta.ToString("dd/MM/yyyy") & "','DD/MM/YYYY')
                       AND FECHA <= TO_DATE('" & FechaBaja.ToString("dd/MM/yyyy") & "','DD/MM/YYYY')"
        ' Sums per code and centre; the first group is returned, and no rows give 0 for both.
        Sql = "SELECT CODIGO_PRODUCTOR,NVL(SUM(HORAS_EXTRA),0) HORAS_EXTRA,NVL(SUM(PRECIO_EXTRA),0) PRECIO_EXTRA,CENTRO_ID 
                    FROM (" & Sql & ") 
                    GROUP BY CODIGO_PRODUCTOR,CENTRO_ID"
        Dt = WebService.ObtenerTabla(Sql, My.Settings.Password)
        If Dt.Rows.Count > 0 Then
            impExtra = Dt.Rows(0).Item("PRECIO_EXTRA")
            HorasExtra = Dt.Rows(0).Item("HORAS_EXTRA")
        Else
            impExtra = 0
            HorasExtra = 0
        End If
    End Sub

    ''' <summary>
    ''' Adds up every gridFestivos row for the code, since that grid holds one row per day: 2.5 and
    ''' 3 hours give 5.5. Unlike the other lookups it does not look at the contract dates.
    ''' </summary>
    Private Sub ObtenerFestivos(CodigoTrabajador As String, ByRef HorasFestivos As Double, ByRef ImpFestivos As Double)
        'Obtenemos los Festivos Trabajados por el trabajador
        Dim Fila As DataGridViewRow = Nothing
        ImpFestivos = 0
        HorasFestivos = 0
        'Buscamos en el grid las horas y el importe
        For Each Fila In gridFestivos.Rows
            If Not Fila.IsNewRow Then
                Dim cellValue As Object = Fila.Cells(0).Value
                If cellValue IsNot Nothing Then
                    If cellValue.ToString() = CodigoTrabajador Then
                        HorasFestivos += Fila.Cells("HORAS_FESTIVO").Value
                        ImpFestivos += Fila.Cells("IMPORTE").Value
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the TOTAL cell of the first sg_GastosDesplazamiento row for the code, which already
    ''' holds the sum of all expense columns, or 0 when there is none.
    ''' </summary>
    Private Function ObtenerGastosDesplazamiento(CodigoTrabajador As String) As Double
        'Obtenemos los gastos de desplazamiento del trabajador
        ObtenerGastosDesplazamiento = 0
        'Buscamos en el grid el importe
        For Each FilaGrid As DataGridViewRow In sg_GastosDesplazamiento.Rows
            If Not FilaGrid.IsNewRow Then
                Dim cellValue As Object = FilaGrid.Cells(0).Value
                If cellValue IsNot Nothing Then
                    If cellValue.ToString() = CodigoTrabajador Then
                        'Los gastos vienen acumulados en la propia fila.
                        ObtenerGastosDesplazamiento = FilaGrid.Cells("TOTAL").Value
                        Exit For
                    End If
                End If
            End If
        Next
    End Function
End Class
