Option Explicit On
Option Strict On 

Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Friend Class Cripto

    Private Function ClaveSimetrica() As TripleDESCryptoServiceProvider
        'creamos una clave simetrica
        Dim clave() As Byte = Encoding.ASCII.GetBytes("REPLACE_WITH_KEY")
        Dim vec() As Byte = New Byte() {1, 1, 1, 1, 2, 2, 2, 2}

        'creamos un servicio de encriptación
        Dim esp As New TripleDESCryptoServiceProvider()

        'le asociamos nuestra clave secreta
        esp.Key = clave
        esp.IV = vec

        'retornamos el servicio
        Return esp
    End Function

    Public Function Encripta(ByVal texto As String) As String

        'convertimos el texto en un arreglo
        Dim buf() As Byte = New UTF8Encoding().GetBytes(texto)

        'creamos un stream de memoria
        Dim ms As New MemoryStream()

        'y le creamos un stream de cifras apartir de nuestro proveedor
        Dim cs As New CryptoStream(ms, ClaveSimetrica.CreateEncryptor(), _
                                   CryptoStreamMode.Write)

        'escribimos nuestro arreglo
        cs.Write(buf, 0, buf.Length)
        cs.FlushFinalBlock()

        'traducimos los datos a base 64 y los regresamos
        Return Convert.ToBase64String(ms.ToArray())
    End Function

    Public Function Desencripta(ByVal texto As String) As String

        'traducimos la cadena en base 64 a arreglo de bytes 
        Dim buf() As Byte = Convert.FromBase64String(texto)

        'creamos un stream de memoria
        Dim ms As New MemoryStream(buf)

        'y le creamos un stream de cifras apartir de nuestro proveedor
        Dim cs As New CryptoStream(ms, ClaveSimetrica.CreateDecryptor(), _
                                   CryptoStreamMode.Read)

        Return New StreamReader(cs, True).ReadToEnd()
    End Function

End Class
