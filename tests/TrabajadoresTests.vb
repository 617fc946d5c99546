Imports System.IO

Public Class TrabajadoresTests
    Inherits Prueba

    Private Function Numeros(Grid As DataGridView, Codigo As String, ParamArray Columnas() As Integer) As Double()
        Return Columnas.Select(Function(C) CDbl(Fila(Grid, Codigo).Cells(C).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AlAbrirseCargaMesesAñoInstalacionesYDepartamentos()
        Using Trabajadores As New TrabajadoresPT
            Trabajadores.EstablecerInstalacion(My.Settings.CodigoInstalacion)
            Trabajadores.EstablecerUsuario(5)
            Trabajadores.Show()
            Assert.Equal(12, Trabajadores.cbo_Mes.Items.Count)
            Assert.Equal(Trabajadores.cbo_Mes.Items(Month(Now) - 1), Trabajadores.cbo_Mes.Text)
            Assert.Equal(CStr(Year(Now)), Trabajadores.cbo_Anho.Text)
            Assert.Equal("LISBOA", Trabajadores.cbo_Instalacion.Text)
            Assert.Equal({"Todos", "Sala", "Recepción"}, Trabajadores.cbo_Grupo.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub ActualizarLlenaCadaPestañaConLosDatosDelMes()
        Using Trabajadores = AbrirTrabajadores()
            Trabajadores.cmd_Actualizar.PerformClick()
            Trabajadores.cmd_Actualizar.PerformClick()
            Dim Pactados = Trabajadores.grid_PreciosPactados
            Assert.Equal({"0001", "0002", "0003"}, Celdas(Pactados).Select(Function(F) F(0)))
            ' HORAS, IMPORTE, H.CONTRATO, VENCIMENTO, BONUS, H COMISSOES, COMISSÕES
            ' 0001 factura más que su vencimento; sus vacaciones la pintan de amarillo y rehacen el bonus
            Assert.Equal({14.5, 148, 20, 100, 54.06}, Numeros(Pactados, "0001", 4, 5, 6, 7, 8))
            Assert.Equal(Drawing.Color.Yellow, Fila(Pactados, "0001").DefaultCellStyle.BackColor)
            ' 0002 factura menos que su vencimento con 40 horas de contrato: el vencimento se queda entero
            Assert.Equal({20, 180, 40, 400, 0, 2, 30}, Numeros(Pactados, "0002", 4, 5, 6, 7, 8, 9, 10))
            ' 0003 con 15 horas: el vencimento baja a lo facturado; su contrato del 10 al 20 lo recalcula a esos 11 días de 30
            Assert.Equal({7, 70, 15, 29.33, 0}, Numeros(Pactados, "0003", 4, 5, 6, 7, 8))
            Assert.Equal({"10/11/2026", "20/11/2026"}, Celdas(Pactados)(2).Skip(2).Take(2))
            ' Horas extra de TRABAJADOR3: a precio y medio en SALA FITNESS, a precio de la hora en el área 1
            Assert.Equal({"0001", "ANA SILVA", "Centro Lisboa"}, Celdas(Trabajadores.Grid_Extra).Single().Take(3))
            Assert.Equal({3, 42}, Numeros(Trabajadores.Grid_Extra, "0001", 3, 4))
            ' Nocturnidad: precio de la hora nocturna de su categoría por las horas
            Assert.Equal({2.5, 3.5, 8.75}, Numeros(Trabajadores.Grid_Nocturnidad, "0001", 2, 3, 4))
            Assert.Equal({3, 1, 3}, Numeros(Trabajadores.Grid_Nocturnidad, "0002", 2, 3, 4))
            ' Feriados, una fila por trabajador y día: el mayor entre el precio de la actividad y el del festivo
            Assert.Equal({"0001|3|60", "0002|2|18", "0002|1|9"}, Celdas(Trabajadores.gridFestivos).Select(Function(F) String.Join("|", F(0), F(3), F(4))))
            ' Faltas injustificadas, que también se apuntan en SIDECU1.AUSENCIAS_PT una sola vez aunque se actualice dos veces
            Assert.Equal({"0002", "BRUNO COSTA"}, Celdas(Trabajadores.gridAusencias).Single().Take(2))
            Assert.Equal({4, 36}, Numeros(Trabajadores.gridAusencias, "0002", 2, 3))
            Dim Ausencia As DataRow = Consultar("SELECT * FROM SIDECU1.AUSENCIAS_PT WHERE TO_CHAR(FECHA_REGISTRO,'MMYYYY') = '112026'").Rows.Cast(Of DataRow).Single()
            Assert.Equal({"0002", "F001", "10/11/2026 14:00:00", "10/11/2026 18:00:00", "36"},
                         {Ausencia("CODIGO_PRODUCTOR"), Ausencia("CODIGO_RUBRICA"), CStr(Ausencia("FECHA_INICIAL")), CStr(Ausencia("FECHA_FINAL")), CStr(Ausencia("IMPORTE"))})
            ' Gastos de desplazamiento de las tareas finalizadas
            Assert.Equal({55, 15.5, 2.5, 10, 20, 4, 3, 0}, Numeros(Trabajadores.sg_GastosDesplazamiento, "0001", 2, 3, 4, 5, 6, 7, 8, 9))
        End Using
    End Sub

    <Fact>
    Public Sub EnviarGuardaElMesDeCadaTrabajadorUnaVez()
        Using Trabajadores = AbrirTrabajadores()
            Trabajadores.cmd_Actualizar.PerformClick()
            Dim Carla = Fila(Trabajadores.grid_PreciosPactados, "0003")
            Carla.Cells("H_COMISIONES").Value = "3"
            Carla.Cells("COMISOES").Value = "45,5"
            Dim Mensajes As New List(Of String)
            For Vez = 1 To 2
                AlAbrirse(Sub(Ventana) Mensajes.Add(TextoDe(Ventana)), Sub() Trabajadores.cmd_Enviar.PerformClick())
            Next
            Assert.Equal("1", Convert.ToString(Carla.Cells("NUMPROPUESTA").Value))
            Assert.All(Mensajes, Sub(Mensaje) Assert.EndsWith("Horarios Validados", Mensaje))
            Dim Guardados = Consultar("SELECT CODIGO_TRABAJADOR, HORAS_VENCIMENTO, IMPORTE_VENCIMENTO, IMPORTE_BONUS, HORAS_COMISSIONES, IMPORTE_COMISSIONES
                                       FROM SIDECU1.TRABAJADORES_ENVIO_UNICO_PT WHERE CODINSTALACION = 1 AND FECHA = '112026' AND CODIGO_TRABAJADOR <> '' ORDER BY 1")
            Assert.Equal({"0001|14,5|100|54,06|0|0", "0002|20|400|0|2|30", "0003|7|29,33|0|3|45,5"},
                         Guardados.Rows.Cast(Of DataRow).Select(Function(G) String.Join("|", G.ItemArray.Select(Function(V) CStr(V)))))
            Trabajadores.cmd_Actualizar.PerformClick()
            Assert.Equal({3, 45.5}, Numeros(Trabajadores.grid_PreciosPactados, "0003", 9, 10))
        End Using
    End Sub

    <Fact>
    Public Sub ExcelEscribeLaNominaDelMes()
        Dim Fichero As String = "c:\temp\Nomina_1_112026.csv"
        File.Delete(Fichero)
        File.Delete("c:\temp\Nomina_2_112026.csv")
        Using Trabajadores = AbrirTrabajadores()
            For Each Instalacion In {"LISBOA", "PORTO"}
                Trabajadores.cbo_Instalacion.Text = Instalacion
                Trabajadores.cmd_Actualizar.PerformClick()
                Dim Mensaje As String = Nothing
                AlAbrirse(Sub(Ventana) Mensaje = TextoDe(Ventana), Sub() Trabajadores.cmd_ExportarExcel.PerformClick())
                Assert.Equal("Fichero generado correctamente", Mensaje)
            Next
        End Using
        Dim Lineas = File.ReadAllLines(Fichero)
        Assert.StartsWith("Nº Funcionário;Fecha de Admisión;Trabajador;Horas;Vencimento Base;Horas nocturnidad;", Lineas(0))
        Assert.EndsWith("Horas Extra(Horas); Horas Extra(€);Feriados(Horas);Feriados(€);Desplazamiento(€)", Lineas(0))
        ' Días de vacaciones del mes, contados ambos extremos; los feriados de cada trabajador, sumados
        Assert.Contains("0001;01/01/2026;ANA SILVA;14,5;100;3,5;8,75;0;0; ; ; ; ;5;54,06;", Lineas(1))
        Assert.EndsWith(";3;42;3;60;55", Lineas(1))
        Assert.Equal("0002;01/03/2025;BRUNO COSTA;20;400;1;3;4;36; ; ; ; ;0;0;2;30;0;0;3;27;0", Lineas(2))
        Assert.StartsWith("0003;10/11/2026;CARLA DIAS;7;29,33;0;0;0;0; ; ; ; ;0;0;", Lineas(3))
        ' PORTO, elegida en la lista tras entrar en LISBOA: 0201 tiene vacaciones del 26/10 al 01/11 y el 30/11, dos días del mes;
        ' 0202, con contrato dentro del mes, cobra sus 2 horas nocturnas al precio de su categoría
        Dim Porto = File.ReadAllLines("c:\temp\Nomina_2_112026.csv")
        Assert.StartsWith("0201;01/01/2026;DIEGO LOPES;2;16;0;0;0;0; ; ; ; ;2;", Porto(1))
        Assert.StartsWith("0202;02/11/2026;EVA MOTA;0;0;2;5;", Porto(2))
    End Sub
End Class
