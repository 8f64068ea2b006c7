''' <summary>
''' Holds a licence's holder details, key, server name, expiry date and IsExpired flag, and offers
''' EstaCaducada and SaveLicence.
''' </summary>
Public Interface ILicenceInformation
    Property ExpirationDate As Date
    Property Company As String
    Property Country As String
    Property City As String
    Property LicenceKey As String
    Property Mail As String
    Property Name As String
    Property IsExpired As Boolean
    Property ServerName As String
    Function EstaCaducada() As Boolean
    Sub SaveLicence()
End Interface
