' Signs XML documents with an RSA key given as an XML element, and checks such signatures. The
' public SignXML loads the key, converts the XDocument and passes it to the private overload. That
' overload builds an enveloped signature over the whole document and appends it to the root.
' IsSigned checks it against a public key loaded the same way. The key object lives only inside
' its Using block, so signing or checking completes before it is disposed.
Imports System.Xml
Imports System.Xml.Linq
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports ValmeZo

Public Module ExtensionesDeXDocument

    <System.Runtime.CompilerServices.Extension()>
    Public Function SignXML(xdoc As XDocument, clavePrivada As XElement) As XmlDocument
        Using key = New RSACryptoServiceProvider
            key.FromXmlString(clavePrivada.ToString)
            Return SignXML(xdoc.ToXmlDocument, key)
        End Using
    End Function

    Private Function SignXML(xmldoc As XmlDocument, ClavePrivada As RSACryptoServiceProvider) As XmlDocument
        Dim signedXml = New SignedXml(xmldoc)
        ' Uses inclusive Canonical XML 1.0 without comments.
        signedXml.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"
        '<Reference URI="">
        Dim reference As Reference = New Reference(String.Empty)
        '<Transforms>
        reference.AddTransform(New XmlDsigEnvelopedSignatureTransform(False))
        '</Transforms>
        '</Reference>
        signedXml.AddReference(reference)
        signedXml.SigningKey = ClavePrivada
        ' The empty reference URI means the digest covers the whole document, and the enveloped
        ' transform leaves the Signature element out of that digest, so appending it afterwards
        ' keeps the signature valid.
        signedXml.ComputeSignature()
        Dim xmlDigitalSignature As XmlElement = signedXml.GetXml()
        '<Signature xmlns="http://www.w3.org/2000/09/xmldsig#">....</Signature>
        xmldoc.DocumentElement.AppendChild(xmlDigitalSignature)
        ' The same XmlDocument that was passed in is returned, now with the Signature as the
        ' root's last child.
        Return xmldoc
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function IsSigned(xmldoc As XmlDocument, clavePublica As XElement) As Boolean
        Using key = New RSACryptoServiceProvider()
            key.FromXmlString(clavePublica.ToString)
            Dim signedXml = New SignedXml(xmldoc)
            '<Signature> </Signature>
            Dim signature As XmlNode = xmldoc.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Item(0)
            ' Only the first Signature element in the xmldsig namespace is checked; a document
            ' without one yields False rather than an error.
            If signature IsNot Nothing Then
                signedXml.LoadXml(signature)
                Return signedXml.CheckSignature(key)
            End If
            Return False
        End Using
    End Function

    ''' <summary>
    ''' Whether the document is an HTML page.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsHtml(xdoc As XDocument) As Boolean
        Return xdoc.Root.IsHtml()
    End Function

End Module
