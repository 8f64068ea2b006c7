Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Clase que implementa un servicio de criptografía.
''' </summary>
Public Class CriptografiaOLD

    ''' <summary>
    ''' The key and IV are fixed in code, so every instance builds the same transform. Desencripta
    ''' can only read data encrypted with this exact pair.
    ''' </summary>
    Private Function ClaveSimetrica() As TripleDESCryptoServiceProvider
        Dim KeyEncriptacion() As Byte = Encoding.ASCII.GetBytes("KEY_PLACEHOLDER!")
        Dim KeyVector() As Byte = {1, 1, 1, 1, 2, 2, 2, 2}
        Return New TripleDESCryptoServiceProvider With {.Key = KeyEncriptacion, .IV = KeyVector}
    End Function


    Public Function Desencripta(ByVal texto As String) As String
        Dim bytesEncriptados() As Byte = Convert.FromBase64String(texto)
        Dim streamEncriptado As New MemoryStream(bytesEncriptados)
        ' Wrong key or damaged padding raises a CryptographicException during the read, not here.
        Dim streamClasico As New CryptoStream(streamEncriptado, ClaveSimetrica.CreateDecryptor, CryptoStreamMode.Read)
        ' With detectEncoding set, a byte order mark picks the encoding; otherwise UTF-8 is used.
        Dim lectorStreamClasico As New StreamReader(streamClasico, True)
        Return lectorStreamClasico.ReadToEnd()
    End Function


    ''' <summary>
    ''' Devuelve un dataset desencriptado.
    ''' </summary>
    Public Function DesencriptaDataset(ByVal b() As Byte) As dsBingo

        Dim retorno As New dsBingo

        ' The bytes are ASCII text of a Base64 string, not raw ciphertext. The decrypted text is
        ' then parsed as XML.
        Dim xmlreader As New StringReader(Desencripta(Encoding.ASCII.GetString(b)))
        retorno.ReadXml(xmlreader, XmlReadMode.Auto)
        xmlreader.Close()

        Return retorno

    End Function

End Class
