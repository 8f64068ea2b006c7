' Helps process XML: inlines the CSS of head style elements into an element tree, signs a document
' with an enveloped RSA signature, and checks such a signature. Keys come as XElement holding RSA
' key XML and are loaded into an RSACryptoServiceProvider that is disposed when the call ends. The
' public FirmarXML converts the XDocument and hands it to the private overload, which does the
' signing.
Imports System.Runtime.CompilerServices
Imports System.Xml.Linq
Imports ExCSS
Imports ValmeZo

Public Module ExtensionesDeXDocument

    Friend ReadOnly CssParser As New Parser

    <Extension()>
    Public Sub ApplyInlineStyles(xelement As XElement)
        ' Each style block is parsed on its own and applied to the whole xelement, in document
        ' order.
        For Each element In xelement.SelectWithCss("head style")
            Dim stylesheet = CssParser.Parse(element.Value)
            stylesheet.ApplyInlineStyles(xelement)
        Next
    End Sub

    ''' <summary>
    ''' Calcula la firma con una clave privada en un documento XDocument
    ''' </summary>
    ''' <param name="xdoc">Documento XDocument</param>
    ''' <param name="clavePrivada">Clave privada en formato XElement</param>
    ''' <returns>Devuelve la firma</returns>
    <Extension>
    Public Function FirmarXML(xdoc As XDocument, clavePrivada As XElement) As System.Xml.XmlDocument
        Using rsa As New System.Security.Cryptography.RSACryptoServiceProvider()
            rsa.FromXmlString(clavePrivada.ToString())
            ' Returning from inside Using means rsa is disposed only after signing has finished.
            Return FirmarXML(xdoc.ToXmlDocument, rsa)
        End Using
    End Function

    ''' <summary>
    ''' Calcula la firma
    ''' </summary>
    ''' <param name="xmldoc">Documento xml</param>
    ''' <param name="ClavePrivada">Clave privada</param>
    ''' <returns>Devuelve la firma</returns>
    Private Function FirmarXML(xmldoc As System.Xml.XmlDocument,
                               ClavePrivada As System.Security.Cryptography.RSACryptoServiceProvider) As System.Xml.XmlDocument

        Dim signedXml As New System.Security.Cryptography.Xml.SignedXml(xmldoc)
        signedXml.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"
        ' An empty URI reference signs the whole document; the enveloped transform leaves the
        ' Signature element out of the digest, so it can be appended inside the signed root
        ' afterwards.
        Dim reference As New System.Security.Cryptography.Xml.Reference(String.Empty)
        reference.AddTransform(New System.Security.Cryptography.Xml.XmlDsigEnvelopedSignatureTransform(False))
        signedXml.AddReference(reference)
        signedXml.SigningKey = ClavePrivada
        signedXml.ComputeSignature()
        Dim xmldigitalSignature As System.Xml.XmlElement = signedXml.GetXml()
        ' The signature goes in as the root's last child, so the returned document is the same
        ' instance that was passed in, now modified.
        xmldoc.DocumentElement.AppendChild(xmldigitalSignature)
        FirmarXML = xmldoc

    End Function

    ''' <summary>
    ''' Comprueba si está firmado
    ''' </summary>
    ''' <param name="xmldoc">Documento xml</param>
    ''' <param name="clavePublica">Clave pública</param>
    ''' <returns>Devuelve si está firmado</returns>
    <Extension>
    Public Function EstaFirmado(xmldoc As System.Xml.XmlDocument,
                                clavePublica As XElement) As Boolean
        Using rsa As New System.Security.Cryptography.RSACryptoServiceProvider()
            rsa.FromXmlString(clavePublica.ToString())
            Dim signedXml As New System.Security.Cryptography.Xml.SignedXml(xmldoc)
            ' Only the first Signature element in the XML-DSig namespace is checked; a document
            ' without one gives False.
            Dim node As System.Xml.XmlNode = xmldoc.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Item(0)
            If Not node Is Nothing Then
                signedXml.LoadXml(node)
                Return signedXml.CheckSignature(rsa)
            Else
                Return False
            End If
        End Using

    End Function

    <Extension>
    Public Function IsHtml(xdoc As XDocument)
        Return xdoc.Root.IsHtml()
    End Function

End Module
