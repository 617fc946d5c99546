' Stand-in for the company's SOAP web service: hosts it at the address of App.config until the process is ended.
Imports System.Configuration
Imports System.ServiceModel

Module Programa
    Sub Main()
        Dim Direccion As String = ConfigurationManager.AppSettings("Direccion")
        Dim Enlace As New BasicHttpBinding() With {.MaxReceivedMessageSize = 67108864}
        Enlace.ReaderQuotas.MaxStringContentLength = 67108864
        Dim Host As New ServiceHost(GetType(Servicio), New Uri(Direccion))
        Host.AddServiceEndpoint(GetType(WebService1Soap), Enlace, "")
        Host.Open()
        Console.WriteLine("Servicio escuchando en " & Direccion)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
