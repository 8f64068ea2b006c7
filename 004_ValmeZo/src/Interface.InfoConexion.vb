Imports Sydadex.Sql
Imports Sydadex.Sql.SDL

''' <summary>
''' Network proxy settings: type, address, port, user name, password and domain, under the SDL name
''' PROXY.
''' </summary>
<SDL("PROXY", SerializationModes.Default Or SerializationModes.Database)>
Public Interface INetworkProxy
    Property ProxyType As ProxyTypes
    Property Address As String
    Property Username As String
    Property Password As String
    Property Domain As String
    Property Port As Integer
End Interface
