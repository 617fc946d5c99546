Option Strict On
Option Explicit On


Namespace WebServiceEnvioUnico
    
    ''' <summary>
    ''' Declares the client-side SOAP contract of a remote web service, which WCF uses to build a
    ''' proxy or channel. Each remote operation appears twice: a blocking method and a
    ''' Task-returning twin bound to the same Action, so WCF maps both to one operation on the wire
    ''' and the caller chooses whether to block or await. The blocking forms carry
    ''' XmlSerializerFormat with SupportFaults, so XmlSerializer writes the arguments, results and
    ''' faults, including DataTable results. Most operations take a Pass string along with their
    ''' business arguments. The contract itself holds no state and sets no call order.
    ''' ConfigurationName is the name an endpoint's contract setting in configuration must use to
    ''' bind to this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WebServiceEnvioUnico.WebService1Soap")>  _
    Public Interface WebService1Soap
        
        ''' <summary>
        ''' The Action routes the request to the service's InstalacionesGrabacion operation, and
        ''' ReplyAction "*" accepts a reply with any action. CodInstalacion and Pass are sent as
        ''' wrapper elements named after the parameters, so renaming either one here changes the
        ''' message the service receives. The DataTable result uses its own XML serialization, which
        ''' carries its schema with the rows.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InstalacionesGrabacion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InstalacionesGrabacion(ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' This Task-based twin shares the Action, so WCF treats it as the same operation and does
        ''' not add a second one. Awaiting it yields the same DataTable, and a SOAP fault surfaces
        ''' as an exception at the await rather than at the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InstalacionesGrabacion", ReplyAction:="*")>  _
        Function InstalacionesGrabacionAsync(ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' This operation does not take a parameter list. It sends a single consultarUsuarioRequest
        ''' and gets back a consultarUsuarioResponse, so the message layout follows those types
        ''' rather than parameter names declared here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/consultarUsuario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function consultarUsuario(ByVal request As consultarUsuarioRequest) As consultarUsuarioResponse
        
        ''' <summary>
        ''' Async counterpart of consultarUsuario: it takes the same request object, and the
        ''' response arrives as the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/consultarUsuario", ReplyAction:="*")>  _
        Function consultarUsuarioAsync(ByVal request As consultarUsuarioRequest) As System.Threading.Tasks.Task(Of consultarUsuarioResponse)
        
        ''' <summary>
        ''' Returns a String array for an Integer user code and Pass. An absent result element
        ''' deserializes to Nothing, not to an empty array, so callers should check for Nothing
        ''' before indexing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarInstalaciones", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarInstalaciones(ByVal CodUsuario As Integer, ByVal Pass As String) As String()
        
        ''' <summary>
        ''' Shares the Action with CargarInstalaciones and so reaches the same server operation; the
        ''' String array is the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarInstalaciones", ReplyAction:="*")>  _
        Function CargarInstalacionesAsync(ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String())
        
        ''' <summary>
        ''' The argument and result types match CargarInstalaciones exactly, but the Action is
        ''' distinct, so this call reaches a separate server operation. Swapping one call for the
        ''' other still compiles, but a different operation runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarInstalacionesPT", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarInstalacionesPT(ByVal CodUsuario As Integer, ByVal Pass As String) As String()
        
        ''' <summary>
        ''' Task form of CargarInstalacionesPT. Its signature is identical to
        ''' CargarInstalacionesAsync, so only the method name decides which Action goes out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarInstalacionesPT", ReplyAction:="*")>  _
        Function CargarInstalacionesPTAsync(ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String())
        
        ''' <summary>
        ''' Takes four arguments in this order: FiltroFecha text, Instalacion as Integer,
        ''' FiltroDepartamento text, then Pass. The date filter is a String, so XmlSerializer sends
        ''' it as plain text and checks no date format.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerDatosEnvioUnico", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerDatosEnvioUnico(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Task twin of ObtenerDatosEnvioUnico, with the same four arguments and a DataTable
        ''' result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerDatosEnvioUnico", ReplyAction:="*")>  _
        Function ObtenerDatosEnvioUnicoAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' The signature is identical to ObtenerDatosEnvioUnico, but the Action is its own, so this
        ''' call reaches a separate server operation. The compiler cannot catch a mix-up between the
        ''' two.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerDatosEnvioUnicoPT", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerDatosEnvioUnicoPT(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerDatosEnvioUnicoPT; it shares that operation's Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerDatosEnvioUnicoPT", ReplyAction:="*")>  _
        Function ObtenerDatosEnvioUnicoPTAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal FiltroDepartamento As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Compared with ObtenerDatosEnvioUnico, this operation drops the department filter and
        ''' takes only FiltroFecha, Instalacion and Pass; it also returns a DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CrearTablaEnvioUnico", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CrearTablaEnvioUnico(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Task form of CrearTablaEnvioUnico. It shares the Action, so the service operation that
        ''' answers the blocking call also answers this one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CrearTablaEnvioUnico", ReplyAction:="*")>  _
        Function CrearTablaEnvioUnicoAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' PT variant: it takes the same three arguments as CrearTablaEnvioUnico but is routed by
        ''' its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CrearTablaEnvioUnicoPT", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CrearTablaEnvioUnicoPT(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CrearTablaEnvioUnicoPT.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CrearTablaEnvioUnicoPT", ReplyAction:="*")>  _
        Function CrearTablaEnvioUnicoPTAsync(ByVal FiltroFecha As String, ByVal Instalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' This is declared as a Sub, but no IsOneWay is set, so the operation stays request-reply:
        ''' the call blocks until the service answers, and a SOAP fault is raised here as an
        ''' exception. Mes and Ano are Strings, so their format is left to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarDelGestorHorariosMes", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ActualizarDelGestorHorariosMes(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String)
        
        ''' <summary>
        ''' Returns a plain Task because the operation has no result. It should still be awaited,
        ''' because a fault is only observed there.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarDelGestorHorariosMes", ReplyAction:="*")>  _
        Function ActualizarDelGestorHorariosMesAsync(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Sends the Consulta text with Pass and returns one String. The contract sets no limit on
        ''' Consulta; only the binding's message size quotas bound it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsercionUpdate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsercionUpdate(ByVal Consulta As String, ByVal Pass As String) As String
        
        ''' <summary>
        ''' Async twin of InsercionUpdate; the String result is the Task value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsercionUpdate", ReplyAction:="*")>  _
        Function InsercionUpdateAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Takes only Pass and returns a Long, read as a 64-bit integer, so values beyond the
        ''' Integer range arrive intact.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerIdPropuesta", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerIdPropuesta(ByVal Pass As String) As Long
        
        ''' <summary>
        ''' Task form of ObtenerIdPropuesta; the Long is the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerIdPropuesta", ReplyAction:="*")>  _
        Function ObtenerIdPropuestaAsync(ByVal Pass As String) As System.Threading.Tasks.Task(Of Long)
        
        ''' <summary>
        ''' Takes the same five arguments as ActualizarDelGestorHorariosMes but has its own Action
        ''' and a String result. They are separate operations, and only this one returns a value to
        ''' the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarDelGestorHorarios", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ActualizarDelGestorHorarios(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As String
        
        ''' <summary>
        ''' Async twin of ActualizarDelGestorHorarios: its Task(Of String) carries the result,
        ''' unlike the bare Task of ActualizarDelGestorHorariosMesAsync.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarDelGestorHorarios", ReplyAction:="*")>  _
        Function ActualizarDelGestorHorariosAsync(ByVal Mes As String, ByVal Ano As String, ByVal Instalacion As Integer, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' FiltroFecha and FiltroCentro are sent as text exactly as given, and the rows come back
        ''' as a DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGridPactados", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarGridPactados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarGridPactados.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGridPactados", ReplyAction:="*")>  _
        Function CargarGridPactadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Takes the same three arguments as CargarGridPactados under a separate Action. Each call
        ''' returns its own DataTable, so a caller that needs both must make both calls; nothing is
        ''' shared between the results.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ColoreaGridPactados", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ColoreaGridPactados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Task form of ColoreaGridPactados.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ColoreaGridPactados", ReplyAction:="*")>  _
        Function ColoreaGridPactadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Takes an Empresa string where the grid operations take a centre filter, and returns a
        ''' DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarVariables", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarVariables(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarVariables.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarVariables", ReplyAction:="*")>  _
        Function CargarVariablesAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Has the same FiltroFecha, Empresa and Pass shape as CargarVariables; only the Action
        ''' tells the two apart on the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarPlusFestivo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarPlusFestivo(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarPlusFestivo.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarPlusFestivo", ReplyAction:="*")>  _
        Function CargarPlusFestivoAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Another operation with the FiltroFecha, Empresa and Pass shape; it returns a DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGastosDesplazamiento", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarGastosDesplazamiento(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarGastosDesplazamiento.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGastosDesplazamiento", ReplyAction:="*")>  _
        Function CargarGastosDesplazamientoAsync(ByVal FiltroFecha As String, ByVal Empresa As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' PT counterpart of CargarGridPactados with identical arguments; it differs only by
        ''' Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGridPactadosPT", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarGridPactadosPT(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarGridPactadosPT.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarGridPactadosPT", ReplyAction:="*")>  _
        Function CargarGridPactadosPTAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Codusuario is a String here, while CargarInstalaciones takes an Integer CodUsuario, so a
        ''' numeric code must be turned into text first. XML names are case-sensitive, so the
        ''' lower-case u is part of the element name on the wire. The Integer result cannot be
        ''' Nothing; an absent value reads as 0.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerPerfilUsuario", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerPerfilUsuario(ByVal Codusuario As String, ByVal Pass As String) As Integer
        
        ''' <summary>
        ''' Task(Of Integer) form of ObtenerPerfilUsuario.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerPerfilUsuario", ReplyAction:="*")>  _
        Function ObtenerPerfilUsuarioAsync(ByVal Codusuario As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of Integer)
        
        ''' <summary>
        ''' Takes FiltroFecha, FiltroCentro and Pass and returns a DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarDiasTrabajados", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarDiasTrabajados(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarDiasTrabajados.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarDiasTrabajados", ReplyAction:="*")>  _
        Function CargarDiasTrabajadosAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Has the same three-string shape as CargarDiasTrabajados, with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasExtra", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarHorasExtra(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarHorasExtra.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasExtra", ReplyAction:="*")>  _
        Function CargarHorasExtraAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' PT variant of CargarHorasExtra with identical arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasExtraPT", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarHorasExtraPT(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarHorasExtraPT.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasExtraPT", ReplyAction:="*")>  _
        Function CargarHorasExtraPTAsync(ByVal FiltroFecha As String, ByVal FiltroCentro As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Here Pass is the fourth argument, with Estado after it, and both are Strings. A
        ''' positional call written by analogy with the other operations would swap them without a
        ''' compile error. CodInstalacion is a String here, not an Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasNocturnidad", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CargarHorasNocturnidad(ByVal Mes As String, ByVal Ano As String, ByVal CodInstalacion As String, ByVal Pass As String, ByVal Estado As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of CargarHorasNocturnidad; it keeps the same argument order, with Pass before
        ''' Estado.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CargarHorasNocturnidad", ReplyAction:="*")>  _
        Function CargarHorasNocturnidadAsync(ByVal Mes As String, ByVal Ano As String, ByVal CodInstalacion As String, ByVal Pass As String, ByVal Estado As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Also a Sub that stays request-reply, so the call waits for the reply and faults surface
        ''' here. Codinstalacion is a String, CodUsuario is an Integer, and Pass comes last.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarNocturnidad", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ActualizarNocturnidad(ByVal Mes As String, ByVal Ano As String, ByVal Codinstalacion As String, ByVal CodUsuario As Integer, ByVal Pass As String)
        
        ''' <summary>
        ''' Returns a bare Task; await it to observe completion or a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ActualizarNocturnidad", ReplyAction:="*")>  _
        Function ActualizarNocturnidadAsync(ByVal Mes As String, ByVal Ano As String, ByVal Codinstalacion As String, ByVal CodUsuario As Integer, ByVal Pass As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Takes FiltroFecha, a String Codinstalacion and Pass, and returns a DataTable.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerVacaciones", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerVacaciones(ByVal FiltroFecha As String, ByVal Codinstalacion As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerVacaciones.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerVacaciones", ReplyAction:="*")>  _
        Function ObtenerVacacionesAsync(ByVal FiltroFecha As String, ByVal Codinstalacion As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' First operation that takes Date values. They are written as xs:dateTime, and the
        ''' DateTime Kind decides whether an offset is written. A Local value is converted to the
        ''' receiver's local time, so midnight at +01:00 read at UTC becomes 23:00 on the previous
        ''' day.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerAltas", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerAltas(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerAltas; its Date arguments are written the same way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerAltas", ReplyAction:="*")>  _
        Function ObtenerAltasAsync(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Has the same arguments and result type as ObtenerAltas but its own Action, so it reaches
        ''' a separate operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerAltas1", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerAltas1(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerAltas1.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerAltas1", ReplyAction:="*")>  _
        Function ObtenerAltas1Async(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Takes a CodProductor string plus three Dates. The result is a String rather than a Date,
        ''' so a caller that needs a Date has to parse it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerFechaBajaContrato", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerFechaBajaContrato(ByVal CodProductor As String, ByVal FechaAlta As Date, ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date) As String
        
        ''' <summary>
        ''' Async twin of ObtenerFechaBajaContrato; the String arrives as the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerFechaBajaContrato", ReplyAction:="*")>  _
        Function ObtenerFechaBajaContratoAsync(ByVal CodProductor As String, ByVal FechaAlta As Date, ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Has the same Date, Date, Integer and Pass shape as ObtenerAltas, with its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerBajas", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerBajas(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerBajas.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerBajas", ReplyAction:="*")>  _
        Function ObtenerBajasAsync(ByVal PrimerDiaMes As Date, ByVal UltimoDia As Date, ByVal CodInstalacion As Integer, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Takes 26 arguments, mostly Strings, with Pass in fourth place. It has both Date-typed
        ''' fecInicioVariacion and fecFinVariacion and String-typed FechaInicioVariacion and
        ''' FechaFinVariacion, so positional calls are easy to misalign; named arguments such as
        ''' Dni:= guard against that. The hour values go as text, formatted as the caller chooses.
        ''' Tiempo_Parcial is the only Boolean, and a Long comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/guardarDatosContratoVariacion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function guardarDatosContratoVariacion(ByVal instalacion As Integer, ByVal fecInicioVariacion As Date, ByVal fecFinVariacion As Date, ByVal Pass As String, ByVal CodigoEmpresa As String, ByVal Delegacion As String, ByVal Dni As String, ByVal Fecha_Propuesta As String, ByVal Usuario_Propuesta As String, ByVal Usuario_Fecha_Propuesta As String, ByVal SubEmpresa As String, ByVal CodigoTrabajador As String, ByVal HorasJornadaCompleta As String, ByVal Horas_Contrato As String, ByVal Porc_Horas As String, ByVal Horas_Lunes As String, ByVal Horas_Martes As String, ByVal Horas_Miercoles As String, ByVal Horas_Jueves As String, ByVal Horas_Viernes As String, ByVal Horas_Sabado As String, ByVal Horas_Domingo As String, ByVal Observaciones As String, ByVal FechaInicioVariacion As String, ByVal FechaFinVariacion As String, ByVal Tiempo_Parcial As Boolean) As Long
        
        ''' <summary>
        ''' Async twin with the same 26 arguments in the same order; the Long is the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/guardarDatosContratoVariacion", ReplyAction:="*")>  _
        Function guardarDatosContratoVariacionAsync(ByVal instalacion As Integer, ByVal fecInicioVariacion As Date, ByVal fecFinVariacion As Date, ByVal Pass As String, ByVal CodigoEmpresa As String, ByVal Delegacion As String, ByVal Dni As String, ByVal Fecha_Propuesta As String, ByVal Usuario_Propuesta As String, ByVal Usuario_Fecha_Propuesta As String, ByVal SubEmpresa As String, ByVal CodigoTrabajador As String, ByVal HorasJornadaCompleta As String, ByVal Horas_Contrato As String, ByVal Porc_Horas As String, ByVal Horas_Lunes As String, ByVal Horas_Martes As String, ByVal Horas_Miercoles As String, ByVal Horas_Jueves As String, ByVal Horas_Viernes As String, ByVal Horas_Sabado As String, ByVal Horas_Domingo As String, ByVal Observaciones As String, ByVal FechaInicioVariacion As String, ByVal FechaFinVariacion As String, ByVal Tiempo_Parcial As Boolean) As System.Threading.Tasks.Task(Of Long)
        
        ''' <summary>
        ''' Sends Consulta and Pass and returns a DataTable. InsercionUpdate and DevolverString take
        ''' the same two arguments but return a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTabla", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ObtenerTabla(ByVal Consulta As String, ByVal Pass As String) As System.Data.DataTable
        
        ''' <summary>
        ''' Async twin of ObtenerTabla.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTabla", ReplyAction:="*")>  _
        Function ObtenerTablaAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of System.Data.DataTable)
        
        ''' <summary>
        ''' Takes the same two arguments as ObtenerTabla but returns a single String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DevolverString", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DevolverString(ByVal Consulta As String, ByVal Pass As String) As String
        
        ''' <summary>
        ''' Async twin of DevolverString.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DevolverString", ReplyAction:="*")>  _
        Function DevolverStringAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Has the same arguments and return type as DevolverString but its own Action, so the two
        ''' reach separate server operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DevolverStringSQLSERVER", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DevolverStringSQLSERVER(ByVal Consulta As String, ByVal Pass As String) As String
        
        ''' <summary>
        ''' Async twin of DevolverStringSQLSERVER.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DevolverStringSQLSERVER", ReplyAction:="*")>  _
        Function DevolverStringSQLSERVERAsync(ByVal Consulta As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Codigo is a Long, wider than the Integer codes used elsewhere. Huella1 and Huella2 are
        ''' Strings, so any content that is not text must be encoded as text before the call, and
        ''' the binding's size quotas bound its length.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GrabarHuella", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GrabarHuella(ByVal CodInstalacion As Integer, ByVal Codigo As Long, ByVal Huella1 As String, ByVal Huella2 As String, ByVal Pass As String) As String
        
        ''' <summary>
        ''' Async twin of GrabarHuella; it takes the same five arguments and returns a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GrabarHuella", ReplyAction:="*")>  _
        Function GrabarHuellaAsync(ByVal CodInstalacion As Integer, ByVal Codigo As Long, ByVal Huella1 As String, ByVal Huella2 As String, ByVal Pass As String) As System.Threading.Tasks.Task(Of String)
        
        ''' <summary>
        ''' Uses request and response types, as consultarUsuario does, so the message shape follows
        ''' ComprobarClienteTarjetaRequest and ComprobarClienteTarjetaResponse rather than a
        ''' parameter list.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ComprobarClienteTarjeta", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ComprobarClienteTarjeta(ByVal request As ComprobarClienteTarjetaRequest) As ComprobarClienteTarjetaResponse
        
        ''' <summary>
        ''' Async twin of ComprobarClienteTarjeta; the response object is the Task result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ComprobarClienteTarjeta", ReplyAction:="*")>  _
        Function ComprobarClienteTarjetaAsync(ByVal request As ComprobarClienteTarjetaRequest) As System.Threading.Tasks.Task(Of ComprobarClienteTarjetaResponse)
    End Interface
    
End Namespace
