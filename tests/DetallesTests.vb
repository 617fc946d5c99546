' Cada ventana de detalle, abierta con su botón para el trabajador elegido en su pestaña
Public Class DetallesTests
    Inherits Prueba

    ''' <summary>
    ''' Opens TrabajadoresPT for November 2026 through AbrirTrabajadores, then shows the worker's
    ''' row on the given tab and clicks the detail button. The first window of type Detalle is kept
    ''' and returned; it is Nothing if no such window appears. AlAbrirse closes every new window
    ''' once Ver has run, so any check that needs the window still open must go in Ver.
    ''' </summary>
    Private Function Abrir(Of Detalle As Form)(Pestaña As Func(Of TrabajadoresPT, TabPage), Grid As Func(Of TrabajadoresPT, DataGridView),
                                               Boton As Func(Of TrabajadoresPT, Button), Codigo As String, Optional Ver As Action(Of Detalle) = Nothing) As Detalle
        Dim Abierta As Detalle = Nothing
        Using Trabajadores = AbrirTrabajadores()
            ' The grids are empty until Actualizar is clicked. Fila uses Single, so it throws
            ' unless exactly one row has the code in its first column.
            Trabajadores.cmd_Actualizar.PerformClick()
            Trabajadores.TabControl1.SelectedTab = Pestaña(Trabajadores)
            Grid(Trabajadores).CurrentCell = Fila(Grid(Trabajadores), Codigo).Cells(0)
            AlAbrirse(Sub(Ventana)
                          ' Only the first window of the requested type is kept and passed to Ver.
                          ' Any other window, such as a message box, is still closed by AlAbrirse,
                          ' but it is not checked.
                          If TypeOf Ventana Is Detalle AndAlso Abierta Is Nothing Then
                              Abierta = Ventana
                              ' Ver runs in the timer tick. An exception it throws is held back
                              ' and rethrown by AlAbrirse after the click returns.
                              If Ver IsNot Nothing Then Ver(Abierta)
                          End If
                      End Sub, Sub() Boton(Trabajadores).PerformClick())
        End Using
        Return Abierta
    End Function

    <Fact>
    Public Sub VerDetalleMuestraElDiaADiaYLosResumenes()
        ' Una línea del cuadro cuya actividad ya no está en HORARIOS.ACTIVIDAD sale con el nombre que guarda el cuadro
        Ejecutar("INSERT INTO HORARIOS.CUADRO_PROMEDIOS_DETALLE (CODIGO_PRODUCTOR, TRABAJADOR_ID, FECHA, ACTIVIDAD_ID, ACTIVIDAD, HORAS, TOTAL)
                  VALUES ('0001', 101, TO_DATE('06/11/2026','DD/MM/YYYY'), 13, 'CLASE ANTIGA', 1, 10)")
        Dim Detalle As DetallePactadosPT
        Try
            Detalle = Abrir(Of DetallePactadosPT)(Function(T) T.TabPreciosPactados, Function(T) T.grid_PreciosPactados, Function(T) T.cmd_DetallePrecioPactado, "0001")
        Finally
            ' The cleanup is in Finally, so the extra line is deleted even if opening the window
            ' fails. Without this, it would stay in the shared database for the tests that run
            ' later.
            Ejecutar("DELETE FROM HORARIOS.CUADRO_PROMEDIOS_DETALLE WHERE ACTIVIDAD_ID = 13")
        End Try
        ' Each row is date|activity|hours|amount. Numbers use a decimal comma, as in 1,5.
        Assert.Equal({"02/11/2026|SALA FITNESS|4|40", "03/11/2026|SALA FITNESS|6|60", "04/11/2026|SALA FITNESS|3|30", "05/11/2026|CLASE AGUA|1,5|18", "06/11/2026|CLASE ANTIGA|1|10"},
                     Celdas(Detalle.grid_PreciosPactados).Select(Function(F) String.Join("|", F)))
        ' SALA FITNESS adds 4+6+3 = 13 hours and 40+60+30 = 130. The CLASE ANTIGA line appears in
        ' the daily list but is left out of this summary by activity.
        Assert.Equal({"CLASE AGUA|1,5|18", "SALA FITNESS|13|130"}, Celdas(Detalle.grid_PactadosPorActividad).Select(Function(F) String.Join("|", F)))
        ' The hours per day, in the same order as the daily rows.
        Assert.Equal({"4", "6", "3", "1,5", "1"}, Celdas(Detalle.Grid_PactadosDia).Select(Function(F) F(1)))
    End Sub

    <Fact>
    Public Sub HorarioSemanalValidaYAnulaSemanas()
        ' La semana del 30, en PORTO, validada allí con 3 horas que ahora son 4: sale en rojo y pierde esa validación
        ActualizarValidadoPropuestaBD("0001", "2", #11/30/2026#, #12/6/2026#, "5", 0, False)
        ActualizarValidadoPropuestaBD("0001", "2", #11/30/2026#, #12/6/2026#, "5", 3, True)
        ' Reads the database again on each call. It returns the validations that are not annulled,
        ' formatted as "DD/MM installation".
        Dim Validadas = Function() Consultar("SELECT TO_CHAR(FECHA_INICIO,'DD/MM') || ' ' || CODINSTALACION FROM HORARIOS.HORARIOS_VALIDADOS WHERE CODIGO_PRODUCTOR = '0001' AND ANULACION_VALIDACION IS NULL ORDER BY 1").
                                    Rows.Cast(Of DataRow).Select(Function(F) CStr(F(0))).ToArray()
        Dim Pasos As New List(Of String())
        Abrir(Of DetalleTrabajador)(Function(T) T.TabPreciosPactados, Function(T) T.grid_PreciosPactados, Function(T) T.cmd_HorarioSemanal, "0001",
            Sub(Detalle)
                Dim Semanas = Detalle.Grid_Datos
                ' Column 5 holds each week's hours and column 7 its validated flag. Only the first
                ' week is validated.
                Assert.Equal({"12", "8", "4"}, Celdas(Semanas).Select(Function(F) F(5)))
                Assert.Equal({"True", "False", "False"}, Celdas(Semanas).Select(Function(F) F(7)))
                Assert.Equal(Of Object)(True, Semanas.Rows(0).Cells("VALIDADO").FormattedValue)
                Assert.Equal("ana", Semanas.Rows(0).Cells("USUARIO_VALIDACION").Value)
                Assert.Equal(Drawing.Color.Red, Semanas.Rows(2).DefaultCellStyle.BackColor)
                ' This first snapshot already lacks the 30/11 validation: it was annulled before
                ' these checks ran, because that week now has different hours.
                Pasos.Add(Validadas())
                Semanas.Rows(2).Cells("VALIDADO").Value = True
                AlAbrirse(Sub(Mensaje) Assert.Equal("Horarios Validados correctamente", TextoDe(Mensaje)), Sub() Detalle.cmd_Grabar.PerformClick())
                Assert.Equal("ana", Semanas.Rows(2).Cells("USUARIO_VALIDACION").Value)
                ' After saving, the 30/11 week is validated again and recorded under installation
                ' 2, not under LISBOA.
                Pasos.Add(Validadas())
                Semanas.Rows(2).Cells("VALIDADO").Value = False
                ' Unchecking and saving annuls the validation again. The message still reads
                ' "validated", so it is recorded in Pasos rather than asserted.
                AlAbrirse(Sub(Mensaje) Pasos.Add({TextoDe(Mensaje)}), Sub() Detalle.cmd_Grabar.PerformClick())
                Pasos.Add(Validadas())
            End Sub)
        ' Expected order: before saving, after validating, the second save's message, then after
        ' annulling.
        Assert.Equal({({"02/11 1"}), ({"02/11 1", "30/11 2"}), ({"Horarios Validados correctamente"}), ({"02/11 1"})}, Pasos)
    End Sub

    <Fact>
    Public Sub TrabajoNocturnoMuestraLasNoches()
        Dim Detalle = Abrir(Of DetalleNocturnidad)(Function(T) T.TabHNocturnidad, Function(T) T.Grid_Nocturnidad, Function(T) T.cmd_VerDetalleHNocturnidad, "0001")
        ' Each row is installation|night|hours, and 2 + 1,5 gives the month's 3,5 night hours.
        Assert.Equal({"LISBOA|03/11/2026|2", "LISBOA|04/11/2026|1,5"}, Celdas(Detalle.Grid_Datos).Select(Function(F) String.Join("|", F)))
    End Sub

    <Fact>
    Public Sub FeriadosMuestraLosFestivosTrabajados()
        Dim Detalle = Abrir(Of DetalleFestivos)(Function(T) T.H_Festivos, Function(T) T.gridFestivos, Function(T) T.cmd_DetalleFestivos, "0001")
        ' Each row is date|activity|hours|price|amount, so 3 × 10 = 30.
        Assert.Equal({"01/11/2026|SALA FITNESS|3|10|30"}, Celdas(Detalle.grid_PreciosPactados).Select(Function(F) String.Join("|", F)))
    End Sub

    <Fact>
    Public Sub FaltaInjustificadaMuestraLasHorasPerdidas()
        Dim Detalle = Abrir(Of DetalleAusencias)(Function(T) T.Ausencias, Function(T) T.gridAusencias, Function(T) T.cmd_DetalleAusencias, "0002")
        ' The four lost hours at a price of 9 give 4 × 9 = 36.
        Assert.Equal({"10/11/2026|SALA FITNESS|4|9|36"}, Celdas(Detalle.grid_PreciosPactados).Select(Function(F) String.Join("|", F)))
    End Sub

    <Fact>
    Public Sub PlusAlimentacionMuestraLosDiasDeMasDeCincoHoras()
        Dim Detalle = Abrir(Of DetallePlusAlimentacion)(Function(T) T.TabPreciosPactados, Function(T) T.grid_PreciosPactados, Function(T) T.cmd_PlusAlimentacion, "0001")
        ' Only the days with more than five hours appear here, 6,5 and 5,5.
        Assert.Equal({"03/11/2026|6,5", "05/11/2026|5,5"}, Celdas(Detalle.Grid_PlusAlimentacion).Select(Function(F) String.Join("|", F)))
    End Sub
End Class
