<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class LoginTests
    Inherits Prueba

    ''' <summary>
    ''' Fills in the login form and clicks Accept inside AlAbrirse, so every window shown during the
    ''' click is captured and closed. Abierta gets the last such window, or Nothing if none appears.
    ''' The form is returned so the test can read its label and dispose it.
    ''' </summary>
    Private Function Entrar(Usuario As String, Contraseña As String, ByRef Abierta As Form) As frmLogin
        Dim Login As New frmLogin
        Login.Show()
        Login.userTextBox.Text = Usuario
        Login.passTextBox.Text = Contraseña
        Dim Vista As Form = Nothing
        AlAbrirse(Sub(Ventana) Vista = Ventana, Sub() Login.acptButton.PerformClick())
        Abierta = Vista
        Return Login
    End Function

    <Fact>
    Public Sub AceptarSinUsuarioPideNombreYContraseña()
        Dim Abierta As Form = Nothing
        Using Login = Entrar("", "", Abierta)
            Assert.Equal("Nombre y contraseña necesarios", Login.textLabel.Text)
            ' Nothing opened, so the error is shown only in the form's label and not in a message
            ' box or another window.
            Assert.Null(Abierta)
        End Using
    End Sub

    <Fact>
    Public Sub UsuarioCorrectoAbreTrabajadoresConSusInstalaciones()
        Dim Abierta As Form = Nothing
        Using Login = Entrar("ana", "1234", Abierta)
            Dim Trabajadores = Assert.IsType(Of TrabajadoresPT)(Abierta)
            Assert.Equal({"LISBOA", "PORTO"}, Trabajadores.cbo_Instalacion.Items.Cast(Of String)())
            ' A successful login opens TrabajadoresPT and disposes the login form itself, so the
            ' Using block ends on a form that is already disposed.
            Assert.True(Login.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ContraseñaIncorrectaNoEntra()
        Dim Abierta As Form = Nothing
        Using Login = Entrar("ana", "4321", Abierta)
            Assert.Equal("Nombre o contraseña incorrecto", Login.textLabel.Text)
            Assert.Null(Abierta)
        End Using
    End Sub
End Class
