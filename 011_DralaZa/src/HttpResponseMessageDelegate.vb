Imports System.Net.Http
Imports Microsoft.AspNetCore.Http

''' <summary>
''' An endpoint that answers a request in process, as ExtensionesDeUri.GetResponse calls it.
''' </summary>
Public Delegate Function HttpResponseMessageDelegate(context As HttpContext) As HttpResponseMessage
