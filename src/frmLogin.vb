''' <summary>
''' Login form that checks the entered name and password through the shared web service. On success
''' it opens the worker screen for this installation with the user type the service returned, then
''' closes itself once that screen is closed.
''' </summary>
Public Class frmLogin

    Dim Usuario As Integer
    Public Shared WebService As New WebServiceEnvioUnico.WebService1SoapClient

    Private Sub acptButton_Click(sender As Object, e As EventArgs) Handles acptButton.Click

        ' The boxes stay disabled only while the click runs and are re-enabled at the end on every
        ' path.
        Me.userTextBox.Enabled = False
        Me.passTextBox.Enabled = False
        textLabel.Text = Nothing

        If userTextBox.Text = Nothing Or passTextBox.Text = Nothing Then
            Me.textLabel.Visible = True
            textLabel.Text = "Nombre y contraseña necesarios"
        Else
            Me.textLabel.Visible = True
            textLabel.Text = "Cargando"
            'Comprobar si el usuario_pass es correcto para entrar y cargar 
            If WebService.consultarUsuario(My.Settings.CodigoInstalacion, userTextBox.Text, passTextBox.Text, Usuario, My.Settings.Password) Then
                Dim Trabajadores As New TrabajadoresPT
                Trabajadores.EstablecerInstalacion(My.Settings.CodigoInstalacion)
                'Usuario: 1 Financiero y 2 RRHH
                Trabajadores.EstablecerUsuario(Usuario)
                Me.Visible = False
                ' ShowDialog blocks until the worker screen closes, so Close runs only after that.
                Trabajadores.ShowDialog()
                Me.Close()
            Else
                Me.textLabel.Visible = True
                textLabel.Text = "Nombre o contraseña incorrecto"
            End If
        End If
        Me.userTextBox.Enabled = True
        Me.passTextBox.Enabled = True
    End Sub

End Class
