Namespace WebServiceEnvioUnico
    
    ''' <summary>
    ''' Request body for the consultarUsuario operation. The five fields travel inside one wrapper
    ''' element named consultarUsuario in the service's XML namespace, in the sequence their Order
    ''' values give. nombre, contraseña and Usuario also appear in consultarUsuarioResponse, so they
    ''' are sent in and come back possibly changed. The ByRef overload of consultarUsuario in
    ''' WebService1SoapClient fills this object and copies those three back to the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="consultarUsuario", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class consultarUsuarioRequest
        
        ''' <summary>
        ''' Order 0 makes this the first element in the wrapper. The Order values fix the element
        ''' sequence, and changing them changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public CodInstalacion As Integer
        
        ''' <summary>
        ''' Sent with the caller's current value and returned in the response under the same element
        ''' name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public nombre As String
        
        ''' <summary>
        ''' The element name comes from the field name, so renaming the field, the ñ included,
        ''' renames what goes over the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public contraseña As String
        
        ''' <summary>
        ''' An Integer, so a value the caller never set is sent as 0 rather than left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public Usuario As Integer
        
        ''' <summary>
        ''' Input only: consultarUsuarioResponse has no Pass member, so this value never comes back.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public Pass As String
        
        ''' <summary>
        ''' Leaves every field at its default. The ByRef consultarUsuario overload creates the
        ''' object this way and sets each field afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument to the field of the same name. Me. is needed because the parameters
        ''' shadow the fields.
        ''' </summary>
        Public Sub New(ByVal CodInstalacion As Integer, ByVal nombre As String, ByVal contraseña As String, ByVal Usuario As Integer, ByVal Pass As String)
            MyBase.New
            Me.CodInstalacion = CodInstalacion
            Me.nombre = nombre
            Me.contraseña = contraseña
            Me.Usuario = Usuario
            Me.Pass = Pass
        End Sub
    End Class
    
    ''' <summary>
    ''' Response body of consultarUsuario, read from a wrapper element named
    ''' consultarUsuarioResponse. Besides the Boolean outcome, it carries back nombre, contraseña
    ''' and Usuario, which the ByRef overload writes into the caller's variables.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="consultarUsuarioResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class consultarUsuarioResponse
        
        ''' <summary>
        ''' The operation's return value and the first element of the wrapper. The ByRef overload
        ''' hands it back as its own Boolean result.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public consultarUsuarioResult As Boolean
        
        ''' <summary>
        ''' Returned counterpart of the nombre sent in the request. The ByRef overload overwrites
        ''' the caller's variable with this value, whatever it holds.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public nombre As String
        
        ''' <summary>
        ''' Spelled exactly like the request field, ñ included, because the element name follows the
        ''' field name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public contraseña As String
        
        ''' <summary>
        ''' Integer copied back into the caller's Usuario variable.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public Usuario As Integer
        
        ''' <summary>
        ''' Parameterless form that leaves all four fields at their defaults until they are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all four fields from the arguments. The parameters shadow the fields, hence Me.
        ''' </summary>
        Public Sub New(ByVal consultarUsuarioResult As Boolean, ByVal nombre As String, ByVal contraseña As String, ByVal Usuario As Integer)
            MyBase.New
            Me.consultarUsuarioResult = consultarUsuarioResult
            Me.nombre = nombre
            Me.contraseña = contraseña
            Me.Usuario = Usuario
        End Sub
    End Class
    
    ''' <summary>
    ''' Request body of ComprobarClienteTarjeta, wrapped in an element of that name. num_tarjeta and
    ''' PASS are input only. Codigo, Centro and Codinstalacion also come back in
    ''' ComprobarClienteTarjetaResponse, which is why the ByRef overload sends the caller's current
    ''' values and then overwrites them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ComprobarClienteTarjeta", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ComprobarClienteTarjetaRequest
        
        ''' <summary>
        ''' Card number carried as text. It is the first element and is never returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public num_tarjeta As String
        
        ''' <summary>
        ''' A Long, the same type GrabarHuella takes for its Codigo. It is both sent and returned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public Codigo As Long
        
        ''' <summary>
        ''' Sent with its current value and then replaced by the value in the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public Centro As String
        
        ''' <summary>
        ''' Lower-case i in this spelling. The element name follows it, unlike CodInstalacion in
        ''' consultarUsuarioRequest, so the two must not be unified.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public Codinstalacion As Integer
        
        ''' <summary>
        ''' Written PASS here, where the other operations use Pass. The wire name follows this
        ''' field's own spelling.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public PASS As String
        
        ''' <summary>
        ''' Default construction, used by the ByRef ComprobarClienteTarjeta overload before it sets
        ''' each field one by one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns every field from the argument of the same name. Me. is needed because the names
        ''' collide.
        ''' </summary>
        Public Sub New(ByVal num_tarjeta As String, ByVal Codigo As Long, ByVal Centro As String, ByVal Codinstalacion As Integer, ByVal PASS As String)
            MyBase.New
            Me.num_tarjeta = num_tarjeta
            Me.Codigo = Codigo
            Me.Centro = Centro
            Me.Codinstalacion = Codinstalacion
            Me.PASS = PASS
        End Sub
    End Class
    
    ''' <summary>
    ''' Response body of ComprobarClienteTarjeta: the Boolean result plus the three values that were
    ''' also sent, read from a wrapper named ComprobarClienteTarjetaResponse.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ComprobarClienteTarjetaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class ComprobarClienteTarjetaResponse
        
        ''' <summary>
        ''' Outcome of the check, returned as the Boolean result of the ByRef overload.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public ComprobarClienteTarjetaResult As Boolean
        
        ''' <summary>
        ''' Copied into the caller's Codigo variable after the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public Codigo As Long
        
        ''' <summary>
        ''' Copied into the caller's Centro variable after the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public Centro As String
        
        ''' <summary>
        ''' Copied into the caller's Codinstalacion variable. It keeps the same lower-case spelling
        ''' as the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public Codinstalacion As Integer
        
        ''' <summary>
        ''' Fields start at their defaults until they are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all four fields in their body order.
        ''' </summary>
        Public Sub New(ByVal ComprobarClienteTarjetaResult As Boolean, ByVal Codigo As Long, ByVal Centro As String, ByVal Codinstalacion As Integer)
            MyBase.New
            Me.ComprobarClienteTarjetaResult = ComprobarClienteTarjetaResult
            Me.Codigo = Codigo
            Me.Centro = Centro
            Me.Codinstalacion = Codinstalacion
        End Sub
    End Class
    
    ''' <summary>
    ''' SOAP client for the WebService1Soap contract. Every operation is forwarded unchanged to
    ''' MyBase.Channel, the channel ClientBase builds from the endpoint and binding chosen by the
    ''' constructor. Nothing here validates, formats or retries, so faults and communication errors
    ''' reach the caller as exceptions, or through the returned task for the Async forms. Each
    ''' operation has a blocking form and a task-returning form. consultarUsuario and
    ''' ComprobarClienteTarjeta use message contracts and get an extra overload with ByRef
    ''' parameters that builds the request and unpacks the response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WebService1SoapClient
        Inherits System.ServiceModel.ClientBase(Of EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap)
        Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap
        
        ''' <summary>
        ''' Takes the endpoint address and binding from the application configuration entry for this
        ''' contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configuration entry by name, which is needed when more than one endpoint for
        ''' the contract is configured.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration entry but replaces its address with this one, given as
        ''' text.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous constructor, with the address already built as an EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and the address come entirely from the
        ''' arguments.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns the DataTable the service sends, without changing it.
        ''' </summary>
        Public Function InstalacionesGrabacion(ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.InstalacionesGrabacion
            Return MyBase.Channel.InstalacionesGrabacion(CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Returns the channel's task as it is. Nothing is awaited here, so errors surface where
        ''' the caller awaits it.
        ''' </summary>
        Public Function InstalacionesGrabacionAsync(ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.InstalacionesGrabacionAsync
            Return MyBase.Channel.InstalacionesGrabacionAsync(CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense by default, which steers callers to the ByRef overload below.
        ''' This form sends a ready-made request object and returns the full response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function consultarUsuario(ByVal request As EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioRequest) As EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioResponse Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.consultarUsuario
            Return MyBase.Channel.consultarUsuario(request)
        End Function
        
        ''' <summary>
        ''' Builds a consultarUsuarioRequest from the arguments, sends it, and copies nombre,
        ''' contraseña and Usuario from the response back into the caller's variables. The values
        ''' passed in are sent first. For example, a caller's Usuario of 5 reaches the service and
        ''' is then replaced by whatever Usuario the response holds.
        ''' </summary>
        Public Function consultarUsuario(ByVal CodInstalacion As Integer, ByRef nombre As String, ByRef contraseña As String, ByRef Usuario As Integer, ByVal Pass As String) As Boolean
            ' Built with the default constructor and then filled field by field, one assignment
            ' per body member.
            Dim inValue As EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioRequest = New EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioRequest()
            inValue.CodInstalacion = CodInstalacion
            inValue.nombre = nombre
            inValue.contraseña = contraseña
            inValue.Usuario = Usuario
            inValue.Pass = Pass
            ' Calls through the WebService1Soap interface, which this class implements with the
            ' request-object overload above. The request therefore goes out over MyBase.Channel.
            Dim retVal As EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioResponse = CType(Me,EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap).consultarUsuario(inValue)
            ' Runs only after the call returns. If the call throws, the caller's variables keep
            ' the values that were passed in.
            nombre = retVal.nombre
            contraseña = retVal.contraseña
            Usuario = retVal.Usuario
            Return retVal.consultarUsuarioResult
        End Function
        
        ''' <summary>
        ''' No task-based ByRef overload exists. Async callers build the request themselves and read
        ''' the three returned values from the response.
        ''' </summary>
        Public Function consultarUsuarioAsync(ByVal request As EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioRequest) As System.Threading.Tasks.Task(Of EnvioUnicoPT.WebServiceEnvioUnico.consultarUsuarioResponse) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.consultarUsuarioAsync
            Return MyBase.Channel.consultarUsuarioAsync(request)
        End Function
        
        ''' <summary>
        ''' Returns the String array exactly as the service sends it. Its length and contents depend
        ''' entirely on the service.
        ''' </summary>
        Public Function CargarInstalaciones(ByVal CodUsuario As Integer, ByVal Pass As String) As String() Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarInstalaciones
            Return MyBase.Channel.CargarInstalaciones(CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarInstalaciones, which yields the same array when awaited.
        ''' </summary>
        Public Function CargarInstalacionesAsync(ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String()) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarInstalacionesAsync
            Return MyBase.Channel.CargarInstalacionesAsync(CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' A separate service operation with the same arguments and result type as
        ''' CargarInstalaciones.
        ''' </summary>
        Public Function CargarInstalacionesPT(ByVal CodUsuario As Integer, ByVal Pass As String) As String() Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarInstalacionesPT
            Return MyBase.Channel.CargarInstalacionesPT(CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarInstalacionesPT.
        ''' </summary>
        Public Function CargarInstalacionesPTAsync(ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String()) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarInstalacionesPTAsync
            Return MyBase.Channel.CargarInstalacionesPTAsync(CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' FiltroFecha and FiltroDepartamento are sent as plain text, and the client does no
        ''' checking or formatting of them.
        ''' </summary>
        Public Function ObtenerDatosEnvioUnico(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerDatosEnvioUnico
            Return MyBase.Channel.ObtenerDatosEnvioUnico(FiltroFecha, Instalacion, FiltroDepartamento, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerDatosEnvioUnico with the same four arguments.
        ''' </summary>
        Public Function ObtenerDatosEnvioUnicoAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerDatosEnvioUnicoAsync
            Return MyBase.Channel.ObtenerDatosEnvioUnicoAsync(FiltroFecha, Instalacion, FiltroDepartamento, Pass)
        End Function
        
        ''' <summary>
        ''' A separate operation with the same signature as ObtenerDatosEnvioUnico. The two are told
        ''' apart only by the operation name on the wire.
        ''' </summary>
        Public Function ObtenerDatosEnvioUnicoPT(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerDatosEnvioUnicoPT
            Return MyBase.Channel.ObtenerDatosEnvioUnicoPT(FiltroFecha, Instalacion, FiltroDepartamento, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerDatosEnvioUnicoPT.
        ''' </summary>
        Public Function ObtenerDatosEnvioUnicoPTAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerDatosEnvioUnicoPTAsync
            Return MyBase.Channel.ObtenerDatosEnvioUnicoPTAsync(FiltroFecha, Instalacion, FiltroDepartamento, Pass)
        End Function
        
        ''' <summary>
        ''' Takes no department filter, unlike ObtenerDatosEnvioUnico. It returns the table the
        ''' service builds.
        ''' </summary>
        Public Function CrearTablaEnvioUnico(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CrearTablaEnvioUnico
            Return MyBase.Channel.CrearTablaEnvioUnico(FiltroFecha, Instalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CrearTablaEnvioUnico.
        ''' </summary>
        Public Function CrearTablaEnvioUnicoAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CrearTablaEnvioUnicoAsync
            Return MyBase.Channel.CrearTablaEnvioUnicoAsync(FiltroFecha, Instalacion, Pass)
        End Function
        
        ''' <summary>
        ''' A separate operation that takes the same three arguments as CrearTablaEnvioUnico.
        ''' </summary>
        Public Function CrearTablaEnvioUnicoPT(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CrearTablaEnvioUnicoPT
            Return MyBase.Channel.CrearTablaEnvioUnicoPT(FiltroFecha, Instalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CrearTablaEnvioUnicoPT.
        ''' </summary>
        Public Function CrearTablaEnvioUnicoPTAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CrearTablaEnvioUnicoPTAsync
            Return MyBase.Channel.CrearTablaEnvioUnicoPTAsync(FiltroFecha, Instalacion, Pass)
        End Function
        
        ''' <summary>
        ''' A Sub, so the operation returns no value and success shows only as the absence of an
        ''' exception. Mes and Ano are sent as text.
        ''' </summary>
        Public Sub ActualizarDelGestorHorariosMes(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarDelGestorHorariosMes
            MyBase.Channel.ActualizarDelGestorHorariosMes(Mes, Ano, Instalacion, CodUsuario, Pass)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task that completes with no result.
        ''' </summary>
        Public Function ActualizarDelGestorHorariosMesAsync(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarDelGestorHorariosMesAsync
            Return MyBase.Channel.ActualizarDelGestorHorariosMesAsync(Mes, Ano, Instalacion, CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' Consulta is sent as given, and the service's String reply comes back unchanged.
        ''' </summary>
        Public Function InsercionUpdate(ByVal Consulta As String, ByVal Pass As String) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.InsercionUpdate
            Return MyBase.Channel.InsercionUpdate(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of InsercionUpdate, which yields the service's String reply.
        ''' </summary>
        Public Function InsercionUpdateAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.InsercionUpdateAsync
            Return MyBase.Channel.InsercionUpdateAsync(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Takes only Pass and returns the Long the service produces.
        ''' </summary>
        Public Function ObtenerIdPropuesta(ByVal Pass As String) As Long Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerIdPropuesta
            Return MyBase.Channel.ObtenerIdPropuesta(Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerIdPropuesta.
        ''' </summary>
        Public Function ObtenerIdPropuestaAsync(ByVal Pass As String) As System.Threading.Tasks.Task(Of Long) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerIdPropuestaAsync
            Return MyBase.Channel.ObtenerIdPropuestaAsync(Pass)
        End Function
        
        ''' <summary>
        ''' Same arguments as ActualizarDelGestorHorariosMes, but this operation returns the
        ''' service's String reply instead of nothing.
        ''' </summary>
        Public Function ActualizarDelGestorHorarios(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarDelGestorHorarios
            Return MyBase.Channel.ActualizarDelGestorHorarios(Mes, Ano, Instalacion, CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ActualizarDelGestorHorarios.
        ''' </summary>
        Public Function ActualizarDelGestorHorariosAsync(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarDelGestorHorariosAsync
            Return MyBase.Channel.ActualizarDelGestorHorariosAsync(Mes, Ano, Instalacion, CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' FiltroFecha and FiltroCentro are both text that goes to the service unchanged.
        ''' </summary>
        Public Function CargarGridPactados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGridPactados
            Return MyBase.Channel.CargarGridPactados(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarGridPactados.
        ''' </summary>
        Public Function CargarGridPactadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGridPactadosAsync
            Return MyBase.Channel.CargarGridPactadosAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Same arguments as CargarGridPactados, but a separate operation with its own result
        ''' table.
        ''' </summary>
        Public Function ColoreaGridPactados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ColoreaGridPactados
            Return MyBase.Channel.ColoreaGridPactados(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ColoreaGridPactados.
        ''' </summary>
        Public Function ColoreaGridPactadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ColoreaGridPactadosAsync
            Return MyBase.Channel.ColoreaGridPactadosAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Empresa takes the place that FiltroCentro has in CargarGridPactados, and both are plain
        ''' text.
        ''' </summary>
        Public Function CargarVariables(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarVariables
            Return MyBase.Channel.CargarVariables(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarVariables.
        ''' </summary>
        Public Function CargarVariablesAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarVariablesAsync
            Return MyBase.Channel.CargarVariablesAsync(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' Same three text arguments as CargarVariables.
        ''' </summary>
        Public Function CargarPlusFestivo(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarPlusFestivo
            Return MyBase.Channel.CargarPlusFestivo(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarPlusFestivo.
        ''' </summary>
        Public Function CargarPlusFestivoAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarPlusFestivoAsync
            Return MyBase.Channel.CargarPlusFestivoAsync(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' Same three text arguments as CargarVariables and CargarPlusFestivo.
        ''' </summary>
        Public Function CargarGastosDesplazamiento(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGastosDesplazamiento
            Return MyBase.Channel.CargarGastosDesplazamiento(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarGastosDesplazamiento.
        ''' </summary>
        Public Function CargarGastosDesplazamientoAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGastosDesplazamientoAsync
            Return MyBase.Channel.CargarGastosDesplazamientoAsync(FiltroFecha, Empresa, Pass)
        End Function
        
        ''' <summary>
        ''' A separate operation with the same arguments as CargarGridPactados.
        ''' </summary>
        Public Function CargarGridPactadosPT(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGridPactadosPT
            Return MyBase.Channel.CargarGridPactadosPT(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarGridPactadosPT.
        ''' </summary>
        Public Function CargarGridPactadosPTAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarGridPactadosPTAsync
            Return MyBase.Channel.CargarGridPactadosPTAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Codusuario is a String here, while CargarInstalaciones and the update operations take
        ''' CodUsuario as an Integer, so callers convert before calling. The result is an Integer
        ''' from the service.
        ''' </summary>
        Public Function ObtenerPerfilUsuario(ByVal Codusuario As String, ByVal Pass As String) As Integer Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerPerfilUsuario
            Return MyBase.Channel.ObtenerPerfilUsuario(Codusuario, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerPerfilUsuario.
        ''' </summary>
        Public Function ObtenerPerfilUsuarioAsync(ByVal Codusuario As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of Integer) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerPerfilUsuarioAsync
            Return MyBase.Channel.ObtenerPerfilUsuarioAsync(Codusuario, Pass)
        End Function
        
        ''' <summary>
        ''' Same FiltroFecha and FiltroCentro text pair as CargarGridPactados.
        ''' </summary>
        Public Function CargarDiasTrabajados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarDiasTrabajados
            Return MyBase.Channel.CargarDiasTrabajados(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarDiasTrabajados.
        ''' </summary>
        Public Function CargarDiasTrabajadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarDiasTrabajadosAsync
            Return MyBase.Channel.CargarDiasTrabajadosAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Same argument pattern as CargarDiasTrabajados.
        ''' </summary>
        Public Function CargarHorasExtra(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasExtra
            Return MyBase.Channel.CargarHorasExtra(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarHorasExtra.
        ''' </summary>
        Public Function CargarHorasExtraAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasExtraAsync
            Return MyBase.Channel.CargarHorasExtraAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' A separate operation with the same arguments as CargarHorasExtra.
        ''' </summary>
        Public Function CargarHorasExtraPT(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasExtraPT
            Return MyBase.Channel.CargarHorasExtraPT(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of CargarHorasExtraPT.
        ''' </summary>
        Public Function CargarHorasExtraPTAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasExtraPTAsync
            Return MyBase.Channel.CargarHorasExtraPTAsync(FiltroFecha, FiltroCentro, Pass)
        End Function
        
        ''' <summary>
        ''' CodInstalacion travels as a String in this operation, unlike the Integer in
        ''' ObtenerAltas. Estado is an extra text argument that follows Pass.
        ''' </summary>
        Public Function CargarHorasNocturnidad(ByVal Mes As String, ByVal Ano As String, ByVal CodInstalacion As String, ByVal Pass As String, ByVal Estado As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasNocturnidad
            Return MyBase.Channel.CargarHorasNocturnidad(Mes, Ano, CodInstalacion, Pass, Estado)
        End Function
        
        ''' <summary>
        ''' Task form of CargarHorasNocturnidad, with the same argument order.
        ''' </summary>
        Public Function CargarHorasNocturnidadAsync(ByVal Mes As String, ByVal Ano As String, ByVal CodInstalacion As String, ByVal Pass As String, ByVal Estado As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.CargarHorasNocturnidadAsync
            Return MyBase.Channel.CargarHorasNocturnidadAsync(Mes, Ano, CodInstalacion, Pass, Estado)
        End Function
        
        ''' <summary>
        ''' A Sub like ActualizarDelGestorHorariosMes, so it returns nothing. Here Codinstalacion is
        ''' a String.
        ''' </summary>
        Public Sub ActualizarNocturnidad(ByVal Mes As String, ByVal Ano As String, ByVal Codinstalacion As String, ByVal CodUsuario As Integer, ByVal Pass As String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarNocturnidad
            MyBase.Channel.ActualizarNocturnidad(Mes, Ano, Codinstalacion, CodUsuario, Pass)
        End Sub
        
        ''' <summary>
        ''' Returns a plain Task with no result.
        ''' </summary>
        Public Function ActualizarNocturnidadAsync(ByVal Mes As String, ByVal Ano As String, ByVal Codinstalacion As String, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ActualizarNocturnidadAsync
            Return MyBase.Channel.ActualizarNocturnidadAsync(Mes, Ano, Codinstalacion, CodUsuario, Pass)
        End Function
        
        ''' <summary>
        ''' Codinstalacion is sent as a String and FiltroFecha as text.
        ''' </summary>
        Public Function ObtenerVacaciones(ByVal FiltroFecha As String, ByVal Codinstalacion As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerVacaciones
            Return MyBase.Channel.ObtenerVacaciones(FiltroFecha, Codinstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerVacaciones.
        ''' </summary>
        Public Function ObtenerVacacionesAsync(ByVal FiltroFecha As String, ByVal Codinstalacion As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerVacacionesAsync
            Return MyBase.Channel.ObtenerVacacionesAsync(FiltroFecha, Codinstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' The date arguments go as typed Date values, not text, so no date format is involved on
        ''' the client side.
        ''' </summary>
        Public Function ObtenerAltas(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerAltas
            Return MyBase.Channel.ObtenerAltas(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerAltas.
        ''' </summary>
        Public Function ObtenerAltasAsync(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerAltasAsync
            Return MyBase.Channel.ObtenerAltasAsync(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Same signature as ObtenerAltas, but a separate service operation with its own result.
        ''' </summary>
        Public Function ObtenerAltas1(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerAltas1
            Return MyBase.Channel.ObtenerAltas1(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerAltas1.
        ''' </summary>
        Public Function ObtenerAltas1Async(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerAltas1Async
            Return MyBase.Channel.ObtenerAltas1Async(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Unlike every other operation of this client, this one takes no Pass argument. The date
        ''' comes back as a String that callers must parse themselves.
        ''' </summary>
        Public Function ObtenerFechaBajaContrato(ByVal CodProductor As String, ByVal FechaAlta As Date, ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerFechaBajaContrato
            Return MyBase.Channel.ObtenerFechaBajaContrato(CodProductor, FechaAlta, PrimerDiaMes, UltimoDia)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerFechaBajaContrato, which yields the same String.
        ''' </summary>
        Public Function ObtenerFechaBajaContratoAsync(ByVal CodProductor As String, ByVal FechaAlta As Date, ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerFechaBajaContratoAsync
            Return MyBase.Channel.ObtenerFechaBajaContratoAsync(CodProductor, FechaAlta, PrimerDiaMes, UltimoDia)
        End Function
        
        ''' <summary>
        ''' Same argument pattern as ObtenerAltas.
        ''' </summary>
        Public Function ObtenerBajas(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerBajas
            Return MyBase.Channel.ObtenerBajas(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerBajas.
        ''' </summary>
        Public Function ObtenerBajasAsync(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerBajasAsync
            Return MyBase.Channel.ObtenerBajasAsync(PrimerDiaMes, UltimoDia, CodInstalacion, Pass)
        End Function
        
        ''' <summary>
        ''' Forwards 26 arguments by position, in declaration order. Most are String, so swapping
        ''' two of them still compiles but sends the values under the wrong names. The start and end
        ''' of the variation are sent both as Date values and as String values.
        ''' </summary>
        Public Function guardarDatosContratoVariacion(ByVal instalacion As Integer, ByVal fecInicioVariacion As Date, ByVal fecFinVariacion As Date, ByVal Pass As String, ByVal CodigoEmpresa As String, ByVal Delegacion As String, ByVal Dni As String, ByVal Fecha_Propuesta As String, ByVal Usuario_Propuesta As String, ByVal Usuario_Fecha_Propuesta As String, ByVal SubEmpresa As String, ByVal CodigoTrabajador As String, ByVal HorasJornadaCompleta As String, ByVal Horas_Contrato As String, ByVal Porc_Horas As String, ByVal Horas_Lunes As String, ByVal Horas_Martes As String, ByVal Horas_Miercoles As String, ByVal Horas_Jueves As String, ByVal Horas_Viernes As String, ByVal Horas_Sabado As String, ByVal Horas_Domingo As String, ByVal Observaciones As String, ByVal FechaInicioVariacion As String, ByVal FechaFinVariacion As String, ByVal Tiempo_Parcial As Boolean) As Long Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.guardarDatosContratoVariacion
            Return MyBase.Channel.guardarDatosContratoVariacion(instalacion, fecInicioVariacion, fecFinVariacion, Pass, CodigoEmpresa, Delegacion, Dni, Fecha_Propuesta, Usuario_Propuesta, Usuario_Fecha_Propuesta, SubEmpresa, CodigoTrabajador, HorasJornadaCompleta, Horas_Contrato, Porc_Horas, Horas_Lunes, Horas_Martes, Horas_Miercoles, Horas_Jueves, Horas_Viernes, Horas_Sabado, Horas_Domingo, Observaciones, FechaInicioVariacion, FechaFinVariacion, Tiempo_Parcial)
        End Function
        
        ''' <summary>
        ''' Task form of guardarDatosContratoVariacion, with the same positional order.
        ''' </summary>
        Public Function guardarDatosContratoVariacionAsync(ByVal instalacion As Integer, ByVal fecInicioVariacion As Date, ByVal fecFinVariacion As Date, ByVal Pass As String, ByVal CodigoEmpresa As String, ByVal Delegacion As String, ByVal Dni As String, ByVal Fecha_Propuesta As String, ByVal Usuario_Propuesta As String, ByVal Usuario_Fecha_Propuesta As String, ByVal SubEmpresa As String, ByVal CodigoTrabajador As String, ByVal HorasJornadaCompleta As String, ByVal Horas_Contrato As String, ByVal Porc_Horas As String, ByVal Horas_Lunes As String, ByVal Horas_Martes As String, ByVal Horas_Miercoles As String, ByVal Horas_Jueves As String, ByVal Horas_Viernes As String, ByVal Horas_Sabado As String, ByVal Horas_Domingo As String, ByVal Observaciones As String, ByVal FechaInicioVariacion As String, ByVal FechaFinVariacion As String, ByVal Tiempo_Parcial As Boolean) As System.Threading.Tasks.Task(Of Long) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.guardarDatosContratoVariacionAsync
            Return MyBase.Channel.guardarDatosContratoVariacionAsync(instalacion, fecInicioVariacion, fecFinVariacion, Pass, CodigoEmpresa, Delegacion, Dni, Fecha_Propuesta, Usuario_Propuesta, Usuario_Fecha_Propuesta, SubEmpresa, CodigoTrabajador, HorasJornadaCompleta, Horas_Contrato, Porc_Horas, Horas_Lunes, Horas_Martes, Horas_Miercoles, Horas_Jueves, Horas_Viernes, Horas_Sabado, Horas_Domingo, Observaciones, FechaInicioVariacion, FechaFinVariacion, Tiempo_Parcial)
        End Function
        
        ''' <summary>
        ''' Consulta is passed through unchanged, and the result table is returned as the service
        ''' sends it.
        ''' </summary>
        Public Function ObtenerTabla(ByVal Consulta As String, ByVal Pass As String) As System.Data.DataTable Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerTabla
            Return MyBase.Channel.ObtenerTabla(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of ObtenerTabla.
        ''' </summary>
        Public Function ObtenerTablaAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ObtenerTablaAsync
            Return MyBase.Channel.ObtenerTablaAsync(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Sends Consulta as given and returns the service's single String reply.
        ''' </summary>
        Public Function DevolverString(ByVal Consulta As String, ByVal Pass As String) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.DevolverString
            Return MyBase.Channel.DevolverString(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of DevolverString.
        ''' </summary>
        Public Function DevolverStringAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.DevolverStringAsync
            Return MyBase.Channel.DevolverStringAsync(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' A separate operation from DevolverString that takes the same two arguments.
        ''' </summary>
        Public Function DevolverStringSQLSERVER(ByVal Consulta As String, ByVal Pass As String) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.DevolverStringSQLSERVER
            Return MyBase.Channel.DevolverStringSQLSERVER(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of DevolverStringSQLSERVER.
        ''' </summary>
        Public Function DevolverStringSQLSERVERAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.DevolverStringSQLSERVERAsync
            Return MyBase.Channel.DevolverStringSQLSERVERAsync(Consulta, Pass)
        End Function
        
        ''' <summary>
        ''' Codigo is a Long, like the Codigo returned by ComprobarClienteTarjeta. Huella1 and
        ''' Huella2 travel as text.
        ''' </summary>
        Public Function GrabarHuella(ByVal CodInstalacion As Integer, ByVal Codigo As Long, ByVal Huella1 As String, ByVal Huella2 As String, ByVal Pass As String) As String Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.GrabarHuella
            Return MyBase.Channel.GrabarHuella(CodInstalacion, Codigo, Huella1, Huella2, Pass)
        End Function
        
        ''' <summary>
        ''' Task form of GrabarHuella.
        ''' </summary>
        Public Function GrabarHuellaAsync(ByVal CodInstalacion As Integer, ByVal Codigo As Long, ByVal Huella1 As String, ByVal Huella2 As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.GrabarHuellaAsync
            Return MyBase.Channel.GrabarHuellaAsync(CodInstalacion, Codigo, Huella1, Huella2, Pass)
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense by default in favour of the ByRef overload. This form takes and
        ''' returns whole message objects.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ComprobarClienteTarjeta(ByVal request As EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaRequest) As EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaResponse Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ComprobarClienteTarjeta
            Return MyBase.Channel.ComprobarClienteTarjeta(request)
        End Function
        
        ''' <summary>
        ''' Fills a ComprobarClienteTarjetaRequest, including the caller's current Codigo, Centro
        ''' and Codinstalacion, and sends it. It then writes the response's three values back and
        ''' returns the Boolean result. num_tarjeta and PASS are input only.
        ''' </summary>
        Public Function ComprobarClienteTarjeta(ByVal num_tarjeta As String, ByRef Codigo As Long, ByRef Centro As String, ByRef Codinstalacion As Integer, ByVal PASS As String) As Boolean
            Dim inValue As EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaRequest = New EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaRequest()
            inValue.num_tarjeta = num_tarjeta
            inValue.Codigo = Codigo
            inValue.Centro = Centro
            inValue.Codinstalacion = Codinstalacion
            inValue.PASS = PASS
            ' Casting to the interface routes the call to the request-object overload, which sends
            ' the request over MyBase.Channel.
            Dim retVal As EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaResponse = CType(Me,EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap).ComprobarClienteTarjeta(inValue)
            ' Reached only if the call returned. An exception leaves the caller's variables as
            ' they were.
            Codigo = retVal.Codigo
            Centro = retVal.Centro
            Codinstalacion = retVal.Codinstalacion
            Return retVal.ComprobarClienteTarjetaResult
        End Function
        
        ''' <summary>
        ''' Task of the full response. Callers read Codigo, Centro and Codinstalacion from it
        ''' themselves, since no ByRef task form exists.
        ''' </summary>
        Public Function ComprobarClienteTarjetaAsync(ByVal request As EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaRequest) As System.Threading.Tasks.Task(Of EnvioUnicoPT.WebServiceEnvioUnico.ComprobarClienteTarjetaResponse) Implements EnvioUnicoPT.WebServiceEnvioUnico.WebService1Soap.ComprobarClienteTarjetaAsync
            Return MyBase.Channel.ComprobarClienteTarjetaAsync(request)
        End Function
    End Class
End Namespace
