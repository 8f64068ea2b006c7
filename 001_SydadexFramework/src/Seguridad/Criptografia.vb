Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Net
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports Ionic.Utils.Zip

Namespace Seguridad

    ''' <summary>
    ''' Shared helpers for XML digital signatures, hashing, symmetric encryption wrapped in Base64
    ''' text, zipping and XmlSerializer round trips.
    ''' </summary>
    Public Class Criptografia

        ''' <summary>
        ''' Every member is Shared, so the private constructor keeps the class from being
        ''' instantiated.
        ''' </summary>
        Private Sub New()
        End Sub

#Region " Validacion de Firma "

        ''' <summary>
        ''' SignedXml only works on the System.Xml DOM, so the LINQ document is copied into an
        ''' XmlDocument first.
        ''' </summary>
        Public Shared Function EstaFirmadoPorSydadex(x As XDocument) As Boolean
            Dim r = EstaFirmadoPorSydadex(ToXmlDocument(x))
            Return r
        End Function
        ''' <summary>
        ''' Verifies against a fixed RSA public key held as RSAKeyValue markup, the format
        ''' FromXmlString reads.
        ''' </summary>
        Public Shared Function EstaFirmadoPorSydadex(xml As XmlDocument) As Boolean
            Dim clavePublica As XElement = <RSAKeyValue>
                                               <Modulus>1RkUghTh/MCCPR3JVwuImQJ9r3VBR831n8w9cooH+YVw9XcmsCg6nTYOCLDdvofabbz0vbyPh28Kl1u51RzmVwyB571upC3FDDqt+E2BLRjaNqivpL3oFwS+gJXEVkcpE83MgMQxKeVn6rysOX4nGiD0G9e2fkUIR7FVhvvg3G0=</Modulus>
                                               <Exponent>AQAB</Exponent>
                                           </RSAKeyValue>
            Return EstaFirmado(xml, clavePublica)
        End Function

        ''' <summary>
        ''' Checks only the first ds:Signature element found anywhere in the document. A document
        ''' without one yields False rather than an exception.
        ''' </summary>
        Private Shared Function EstaFirmado(xmldoc As XmlDocument, clavePublica As XElement) As Boolean
            Dim resultado As Boolean
            Dim rk As New RSACryptoServiceProvider()
            ' FromXmlString needs the RSAKeyValue markup with Modulus and Exponent children, so
            ' the XElement is rendered back to text.
            rk.FromXmlString(clavePublica.ToString())

            Dim signedXml As New SignedXml(xmldoc)

            ' Busco el nodo de la firma
            Dim nodoFirma As XmlNode = xmldoc.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Item(0)
            If nodoFirma IsNot Nothing Then
                ' LoadXml fills the SignedXml from the found element. Its references are then
                ' resolved against the xmldoc given to the constructor.
                signedXml.LoadXml(DirectCast(nodoFirma, XmlElement))
                resultado = signedXml.CheckSignature(rk)
            Else
                resultado = False
            End If
            Return resultado
        End Function

#End Region

#Region " Firmar "

        ''' <summary>
        ''' Streams the XDocument through a reader into a new XmlDocument, so later edits to either
        ''' one do not reach the other.
        ''' </summary>
        Private Shared Function ToXmlDocument(x As XDocument) As XmlDocument
            Dim xDoc = New XmlDocument()
            Using xr As XmlReader = x.CreateReader()
                xDoc.Load(xr)
            End Using
            Return xDoc
        End Function

        ''' <summary>
        ''' Used by Serializar with a key. It signs a converted copy, so the signature ends up in
        ''' the returned XmlDocument, not in xdoc.
        ''' </summary>
        Private Shared Function FirmarXML(xdoc As XDocument, ClavePrivada As XElement) As XmlDocument
            Dim xDocument = ToXmlDocument(xdoc)
            FirmarXML(xDocument, ClavePrivada)
            Return xDocument
        End Function

        ''' <summary>
        ''' The key markup must include the private parameters, otherwise ComputeSignature has
        ''' nothing to sign with.
        ''' </summary>
        Public Shared Sub FirmarXML(xmldoc As XmlDocument, ClavePrivada As XElement)
            Dim rk = New RSACryptoServiceProvider()
            rk.FromXmlString(ClavePrivada.ToString())
            FirmarXML(xmldoc, rk)
        End Sub

        Public Shared Sub FirmarXML(xmldoc As XmlDocument, ClavePrivada As RSACryptoServiceProvider)
            ' Create a SignedXml object.
            Dim signedXml As New SignedXml(xmldoc)

            ' Add the key to the SignedXml document 
            signedXml.SigningKey = ClavePrivada

            ' Create a reference to be signed
            Dim reference As New Reference("")
            ' The empty URI reference covers the whole document, and the enveloped transform
            ' leaves out the Signature element itself. Appending the signature afterwards
            ' therefore keeps the digest valid, which EstaFirmado relies on when it checks the
            ' same document.
            reference.AddTransform(New XmlDsigEnvelopedSignatureTransform(False))

            ' Add the reference to the SignedXml object.
            signedXml.AddReference(reference)

            ' Inclusive canonical XML without comments. Verifiers read this choice from
            ' SignedInfo, so it only has to be set here.
            signedXml.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"

            ' Compute the signature.
            signedXml.ComputeSignature()

            ' Get the XML representation of the signature and save
            ' it to an XmlElement object.
            Dim xmlDigitalSignature As XmlElement = signedXml.GetXml()

            ' Append the element to the XML document.
            xmldoc.DocumentElement.AppendChild(xmlDigitalSignature)
        End Sub

#End Region

#Region " Hash "

        ''' <summary>
        ''' Hashes the input's bytes in the system default ANSI code page, so the same text can hash
        ''' differently under another code page. The 16 hash bytes become 32 hex digits, each byte
        ''' as two, e.g. 0x0a gives "0a", and the whole string is upper-cased at the end.
        ''' </summary>
        Public Shared Function getMd5Hash(ByVal input As String) As String
            Dim md5Hasher As New MD5CryptoServiceProvider()
            Dim data As Byte() = md5Hasher.ComputeHash(Encoding.Default.GetBytes(input))
            Dim sBuilder As New StringBuilder()
            For i As Integer = 0 To data.Length - 1
                sBuilder.Append(data(i).ToString("x2"))
            Next
            Return sBuilder.ToString().ToUpper()
        End Function

        ''' <summary>
        ''' Hashes the UTF-16 little-endian bytes of the text, two bytes per character. The 32-byte
        ''' digest is returned as 44 Base64 characters.
        ''' </summary>
        Public Shared Function EncryptSHA256Managed(ByVal ClearString As String) As String
            Dim bytClearString As Byte() = New UnicodeEncoding().GetBytes(ClearString)
            Dim sha As New SHA256Managed()
            Return Convert.ToBase64String(sha.ComputeHash(bytClearString))
        End Function

#End Region

#Region " Clave Simetrica para Encriptar "

        ''' <summary>
        ''' Builds a fresh TripleDES provider on each call with the same fixed key and IV, so
        ''' Encripta and Desencripta always agree. Mode and padding are left at their defaults, CBC
        ''' with PKCS7.
        ''' </summary>
        Private Shared Function ClaveSimetrica() As TripleDESCryptoServiceProvider

            'clave secreta de 16 bytes (128 bits) para Triple DES
            Dim Key() As Byte = Encoding.ASCII.GetBytes("KEY_PLACEHOLDER_")

            'vector de inicializacion de 8 bytes (64 bit, tamaño de bloque de Triple DES)
            Dim IV() As Byte = {1, 1, 1, 1, 2, 2, 2, 2}

            Dim DES As New TripleDESCryptoServiceProvider
            DES.Key = Key
            DES.IV = IV

            Return DES

        End Function

#End Region

#Region " Metodos de Encriptar y Desencriptar "

        ''' <summary>
        ''' With PKCS7 padding the output is the input rounded up to the next multiple of 8, always
        ''' adding at least one byte: 5 bytes give 8, and 8 bytes give 16.
        ''' </summary>
        Public Shared Function Encripta(ByVal message() As Byte) As Byte()

            'Concept: Encrypt
            'Create a stream for the output data
            Dim OutputMessage As New MemoryStream
            'Create a stream to transform the raw (unencrypted) data
            Dim EncryptStream As New CryptoStream(OutputMessage, ClaveSimetrica.CreateEncryptor, CryptoStreamMode.Write)
            'Write the input data to the security layer
            EncryptStream.Write(message, 0, message.Length)
            'Tell the security layer that there is no more data
            EncryptStream.FlushFinalBlock()

            ' FlushFinalBlock has already written the padded last block, so the memory stream
            ' holds the complete ciphertext.
            Return OutputMessage.ToArray

        End Function

        ''' <summary>
        ''' Reads the decrypting stream in chunks until Read returns 0. The decryptor strips the
        ''' padding, so the result has the original length. Ciphertext whose last block does not
        ''' unpad makes Read throw.
        ''' </summary>
        Public Shared Function Desencripta(ByVal encriptado() As Byte) As Byte()
            'Create our input stream for the encrypted data
            Dim InputMessage As New MemoryStream(encriptado)
            'Create the security layer and send it the encrypted data from the input stream
            Dim DecryptStream As New CryptoStream(InputMessage, ClaveSimetrica.CreateDecryptor, CryptoStreamMode.Read)
            'Created a place for the output data
            Dim OutputMessage As New MemoryStream

            'read data from the security layer
            Dim ByteCount As Integer = 1 'to start a single passthrough
            ' VB array bounds are inclusive, so this buffer holds 1001 bytes.
            Dim Buffer(1000) As Byte
            While ByteCount > 0
                ByteCount = DecryptStream.Read(Buffer, 0, Buffer.Length)
                'write the decrypted value to the output stream
                If ByteCount > 0 Then
                    OutputMessage.Write(Buffer, 0, ByteCount)
                End If
            End While

            Return OutputMessage.ToArray

        End Function

        ''' <summary>
        ''' Nothing or empty text maps to an empty string, because VB's = treats Nothing as equal to
        ''' "". Otherwise the UTF-8 bytes are encrypted and Base64-encoded, e.g. "abc" is 3 bytes,
        ''' becomes 8 cipher bytes and then 12 characters.
        ''' </summary>
        Public Shared Function Encripta(ByVal texto As String) As String
            If texto = "" Then Return ""
            Return Convert.ToBase64String(Encripta(New UTF8Encoding().GetBytes(texto)))
        End Function

        ''' <summary>
        ''' Like Desencripta(String), but any failure, such as non-Base64 text or bad padding,
        ''' yields Nothing. Callers can tell this apart from the empty string returned for empty
        ''' input.
        ''' </summary>
        Public Shared Function TryDesencripta(ByVal texto As String) As String
            Try
                If texto = "" Then Return ""
                Dim utf8 As New UTF8Encoding
                Dim bbytes = Desencripta(Convert.FromBase64String(texto))
                Return utf8.GetString(bbytes)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Throws FormatException on invalid Base64 and a cryptographic error on bad ciphertext. It
        ''' calls Convert directly, so unlike DesencriptaBytes it does not strip a leading UTF-8
        ''' byte order mark.
        ''' </summary>
        Public Shared Function Desencripta(ByVal texto As String) As String
            If texto = "" Then Return ""
            Dim utf8 As New UTF8Encoding
            Dim bbytes = Desencripta(Convert.FromBase64String(texto))
            Return utf8.GetString(bbytes)
        End Function

        ''' <summary>
        ''' Byte counterpart of Encripta(String) with no empty-input shortcut: an empty array still
        ''' encrypts to one 8-byte padding block, giving 12 Base64 characters.
        ''' </summary>
        Public Shared Function EncriptaBytes(ByVal bytes As Byte()) As String
            Return Convert.ToBase64String(Encripta(bytes))
        End Function

        ''' <summary>
        ''' When plain decoding fails and the text starts with the UTF-8 byte order mark, the mark
        ''' is removed and decoding is retried. Any other malformed input rethrows the original
        ''' FormatException.
        ''' </summary>
        Private Shared Function FromBase64String(s As String) As Byte()
            Try
                Return Convert.FromBase64String(s)
            Catch ex As FormatException
                ' GetString on the three preamble bytes gives the single character U+FEFF, so a
                ' single character is compared and removed.
                Dim preambleString As String = Encoding.UTF8.GetString(Encoding.UTF8.GetPreamble())
                If s.StartsWith(preambleString) Then
                    s = s.Remove(0, preambleString.Length)
                    Return FromBase64String(s)
                Else
                    Throw
                End If
            End Try
        End Function

        Public Shared Function DesencriptaBytes(ByVal s As String) As Byte()
            Return Desencripta(FromBase64String(s))
        End Function

        ''' <summary>
        ''' Splits text into consecutive pieces of longitud characters, with any shorter remainder
        ''' as the last piece. For 10 characters and longitud 4, laLongitud is 8, so the loop cuts
        ''' at 0 and 4 and a 2-character tail follows. Empty text gives an empty list, and longitud
        ''' must be positive since Mod by zero throws.
        ''' </summary>
        Public Shared Function TroceaString(cadena As String, longitud As Integer) As IEnumerable(Of String)
            Dim r = New StringReader(cadena)
            Dim laLongitud As Integer = cadena.Length - (cadena.Length Mod longitud)
            Dim lista As New List(Of String)
            For i As Integer = 0 To laLongitud - longitud Step longitud
                lista.Add(cadena.Substring(i, longitud))
            Next
            If laLongitud < cadena.Length Then
                lista.Add(cadena.Substring(laLongitud))
            End If
            Return lista
        End Function

        ''' <summary>
        ''' Writes the text as a single entry named ds into an in-memory archive and returns the
        ''' archive bytes.
        ''' </summary>
        Public Shared Function Zip(texto As String) As Byte()
            Dim mr = New MemoryStream()
            Dim zip1 As ZipFile = New ZipFile(mr)
            zip1.AddFileFromString("ds", "", texto)
            zip1.Save()
            Dim _r1 = mr.ToArray()
            mr.Close()
            Return _r1
        End Function

        ''' <summary>
        ''' Extracts only the first entry, which Zip always makes the ds entry, and decodes its
        ''' bytes as UTF-8.
        ''' </summary>
        Public Shared Function UnZip(zipBytes As Byte()) As String
            Dim zipFile1 = ZipFile.Read(zipBytes)
            Dim mr = New MemoryStream()
            zipFile1.Entries(0).Extract(mr)
            Return New UTF8Encoding().GetString(mr.ToArray())
        End Function

#End Region

        ''' <summary>
        ''' Returns the RepoDemo resource bytes as UTF-8 text. No decryption happens here.
        ''' </summary>
        Public Shared Function RepoDemoEncriptado() As String
            Return New UTF8Encoding().GetString(My.Resources.RepoDemo)
        End Function

#Region " Serializacion de un Objeto "

        ''' <summary>
        ''' Serializes obj with XmlSerializer, then signs a converted copy with the given private
        ''' key.
        ''' </summary>
        Public Shared Function Serializar(ByVal obj As Object, ByVal clavePrivada As XElement) As XmlDocument
            Return FirmarXML(Serializar(obj), clavePrivada)
        End Function

        ''' <summary>
        ''' Serializes obj, encrypts the XML text of its root element and posts the Base64 result as
        ''' the body to uri. Every error, network failures included, is only written to Trace.
        ''' </summary>
        Public Shared Sub TryPostEncriptado(uri As Uri, obj As Object)
            Try
                Dim s = Encripta(Criptografia.Serializar(obj).Root.ToString())
                Using client = New WebClient()
                    client.UploadString(uri, s)
                End Using
            Catch ex As Exception
                Trace.WriteLine(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' The Using block closes the writer before the return, and the XDocument only holds the
        ''' serialized content once its writer is closed.
        ''' </summary>
        Private Shared Function Serializar(obj As Object) As XDocument
            Dim xDoc = New XDocument()
            Using xw As XmlWriter = xDoc.CreateWriter()
                ' XmlSerializer is built for the runtime type of obj, so obj must not be Nothing.
                Dim s As XmlSerializer = New XmlSerializer(obj.GetType())
                s.Serialize(xw, obj)
            End Using
            Return xDoc
        End Function

        ''' <summary>
        ''' Writes plain XML, neither signed nor encrypted, which TryDeserializar(FileInfo) reads
        ''' back.
        ''' </summary>
        Public Shared Sub GuardarSerializado(obj As Object, fi As FileInfo)
            Dim xDoc = Serializar(obj)
            xDoc.Save(fi.FullName)
        End Sub

        ''' <summary>
        ''' A missing file and any load or deserialization error both give Nothing, so callers
        ''' cannot tell these cases apart.
        ''' </summary>
        Public Shared Function TryDeserializar(fi As FileInfo, tipo As Type) As Object
            Try
                If fi.Exists Then
                    Return Deserializar(fi, tipo)
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

#Region " TryDownloadFirmado "

        ''' <summary>
        ''' Returns the file's XML only if its signature checks against the embedded public key. A
        ''' missing file, unsigned or badly signed content, or any error gives Nothing.
        ''' </summary>
        Public Shared Function TryDownloadFirmado(fi As FileInfo) As XDocument
            Try
                If fi.Exists Then
                    Dim xmlDoc As XDocument = XDocument.Load(fi.FullName)
                    If EstaFirmadoPorSydadex(xmlDoc) Then
                        Return xmlDoc
                    End If
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Same check for a document that XDocument.Load fetches from the absolute URI.
        ''' </summary>
        Public Shared Function TryDownloadFirmado(uri As Uri) As XDocument
            Try
                Dim xmlDoc As XDocument = XDocument.Load(uri.AbsoluteUri)
                If EstaFirmadoPorSydadex(xmlDoc) Then
                    Return xmlDoc
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

#End Region

#Region " TryDeserializar "

        ''' <summary>
        ''' Unlike TryDownloadFirmado, this does no signature check before deserializing.
        ''' </summary>
        Public Shared Function TryDeserializar(uri As Uri, tipo As Type) As Object
            Try
                Return Deserializar(uri, tipo)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function TryDeserializar(xDoc As XDocument, tipo As Type) As Object
            Try
                Return Deserializar(xDoc, tipo)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Expects the stream to hold Base64 text in the form Encripta(String) produces, as
        ''' TryPostEncriptado sends it. The text is decrypted, parsed and deserialized. The reader
        ''' is not disposed, so the stream stays open for the caller.
        ''' </summary>
        Public Shared Function TryDeserializar(encryptedStream As Stream, tipo As Type) As Object
            Try
                Return Deserializar(XDocument.Parse(Desencripta(New StreamReader(encryptedStream).ReadToEnd())), tipo)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Loads and deserializes without a signature check, and errors propagate to the caller.
        ''' </summary>
        Public Shared Function Deserializar(uri As Uri, tipo As Type) As Object
            Return Deserializar(XDocument.Load(uri.AbsoluteUri), tipo)
        End Function

        ''' <summary>
        ''' XmlSerializer throws if the root element does not match what tipo expects, and the
        ''' public wrappers pass that exception on or turn it into Nothing.
        ''' </summary>
        Private Shared Function Deserializar(xdoc As XDocument, tipo As Type) As Object
            Dim _r As Object = Nothing
            Dim s As New XmlSerializer(tipo)
            Using xr As XmlReader = xdoc.CreateReader()
                _r = s.Deserialize(xr)
            End Using
            Return _r
        End Function

        Public Shared Function Deserializar(fi As FileInfo, tipo As Type) As Object
            Return Deserializar(XDocument.Load(fi.FullName), tipo)
        End Function

#End Region

    End Class
End Namespace
