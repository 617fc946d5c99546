Imports EnvioUnicoPT.WebServiceEnvioUnico

' Cada prueba empieza como el programa: sin el contexto de sincronización de Windows Forms (My Project/Application.Designer.vb)
Public MustInherit Class Prueba
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub
End Class

' Lo que las pruebas comparten: abrir TrabajadoresPT como lo abre frmLogin, cerrar las ventanas modales y leer o cambiar la base de datos
Module Ventanas
    Function AbrirTrabajadores() As TrabajadoresPT
        Dim Trabajadores As New TrabajadoresPT
        Trabajadores.EstablecerInstalacion(My.Settings.CodigoInstalacion)
        Trabajadores.EstablecerUsuario(5)
        Trabajadores.Show()
        Trabajadores.cbo_Mes.Text = "NOVIEMBRE"
        Trabajadores.cbo_Anho.Text = "2026"
        Return Trabajadores
    End Function

    ' Hace Accion; cada ventana que se abre mientras tanto pasa por Ver y luego se cierra. Lo que falle en Ver se lanza al final
    Sub AlAbrirse(Ver As Action(Of Form), Accion As Action)
        Dim Vistas As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim Fallo As Exception = Nothing
        Dim Reloj As New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, Sub()
                                   For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Ventana.Visible AndAlso Not Vistas.Contains(Ventana) Then
                                           Vistas.Add(Ventana)
                                           Try
                                               Ver(Ventana)
                                           Catch ex As Exception
                                               If Fallo Is Nothing Then Fallo = ex
                                           End Try
                                           Ventana.Close()
                                       End If
                                   Next
                               End Sub
        Reloj.Start()
        Try
            Accion()
        Finally
            Reloj.Dispose()
        End Try
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
    End Sub

    Function Consultar(Sql As String) As DataTable
        Return New WebService1SoapClient().ObtenerTabla(Sql, My.Settings.Password)
    End Function

    Sub Ejecutar(Sql As String)
        Call New WebService1SoapClient().InsercionUpdate(Sql, My.Settings.Password)
    End Sub

    Function Celdas(Grid As DataGridView) As List(Of String())
        Return (From Fila As DataGridViewRow In Grid.Rows Where Not Fila.IsNewRow
                Select (From Celda As DataGridViewCell In Fila.Cells Select Convert.ToString(Celda.Value)).ToArray()).ToList()
    End Function

    ' La fila del trabajador en una lista cuya primera columna es su código
    Function Fila(Grid As DataGridView, Codigo As String) As DataGridViewRow
        Return Grid.Rows.Cast(Of DataGridViewRow).Single(Function(F) Convert.ToString(F.Cells(0).Value) = Codigo)
    End Function

    ' El texto de un MsgBox o MessageBox de Mono, o el título de cualquier otra ventana
    Function TextoDe(Ventana As Form) As String
        Dim Campo = Ventana.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(Campo Is Nothing, Ventana.Text, CStr(Campo.GetValue(Ventana)))
    End Function
End Module
