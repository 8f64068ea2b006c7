' Wraps one XmlNode with helpers to build, query, load and send XML. New nodes and attributes are
' created from the wrapped node's OwnerDocument. Load, LoadXml, LoadUrl and Download replace the
' wrapped node with a freshly parsed document element. Text marked encrypted="yes" pairs with
' Criptografia: NuevoNodoEncriptado and Upload encrypt, while SelectSingleValue and Download
' decrypt. Load and query failures become an error child node or an empty result instead of an
' exception.
Imports System.Xml
Imports System.Net
Imports System.IO
Imports System.Xml.Serialization

Imports Sydadex.Framework.Seguridad


Namespace General
Public Class XmlNodeEasy
   Private node As XmlNode

   ''' <summary>
   ''' Starts a new document whose root element is rootName, and xmlDoc returns that document
   ''' because the element was created by it.
   ''' </summary>
   Public Sub New(ByVal rootName As String)
      Dim doc As New XmlDocument
      node = doc.CreateElement(rootName)
      xmlDoc.AppendChild(node)
   End Sub

   ''' <summary>
   ''' If the download fails, the wrapper stays on the empty root, which then holds a loadingError
   ''' child, and TieneError becomes True.
   ''' </summary>
   Public Sub New(ByVal uri As Uri)
      Me.New("root")
      LoadUrl(uri.AbsoluteUri)
   End Sub

   'new url(url, path)
   Public Sub New(ByVal url As Uri, ByVal path As String)
      Me.New(Cadena.UrlCombine(url, path))
   End Sub

   Public Sub New()
      Me.New("root")
   End Sub

   Public Sub New(ByVal n As XmlNode)
      node = n
   End Sub

   Public Function xmlDoc() As XmlDocument
      Return node.OwnerDocument
   End Function

   Public Sub Load(ByVal filename As String)
      Dim doc As New XmlDocument
      doc.Load(filename)
      node = doc.DocumentElement
   End Sub


   Public Sub LoadXml(ByVal xml As XmlDocument)
      node = xml.DocumentElement
   End Sub

   Public Sub Upload(ByVal url As Uri, ByVal path As String, ByVal mostrarError As Boolean)
      Dim uri As Uri = Cadena.UrlCombine(url, path)
      Dim wb As New WebClient
      Dim s As String = node.OwnerDocument.OuterXml
      ' The whole owner document, not only this node, is encrypted and sent as the request body.
      wb.UploadString(uri, Criptografia.Encripta(s))
   End Sub

   Public Sub Download(ByVal InputStream As Stream)

      Try

         ' The stream must carry text that Desencripta turns into XML. On any failure, a
         ' downloadingError child is added to the current node.
         Dim s As String = (New StreamReader(InputStream)).ReadToEnd
         Dim doc As New XmlDocument
         doc.LoadXml(Criptografia.Desencripta(s))
         node = doc.DocumentElement

      Catch ex As Exception
         NuevoNodo("downloadingError", ex.Message)
      End Try

   End Sub

   'Error
   Public Property TieneError As Boolean = False

   Public Sub LoadUrl(ByVal url As String)
      Try
         Dim wb As New WebClient
         Dim s As String = wb.DownloadString(url)
         Dim doc As New XmlDocument
         doc.LoadXml(s)
         node = doc.DocumentElement
      Catch ex As Exception
         TieneError = True
         NuevoNodo("loadingError", ex.Message)
      End Try
   End Sub

   Public Function Item(ByVal nombre As String) As String
      Try
         ' Any exception from SelectSingleValue, such as an invalid XPath, gives an empty string.
         Return SelectSingleValue(nombre)
      Catch ex As Exception
         Return String.Empty
      End Try
   End Function

   'devuelve '' si no existe ese nodo.

   Public Function SelectSingleValue(ByVal xpath As String) As String
      Dim n As XmlNode = node.SelectSingleNode(xpath)
      If n IsNot Nothing Then
         If n.NodeType = XmlNodeType.Attribute Then
            Return n.Value
         Else
            ' Elements with an encrypted attribute are decrypted, matching what
            ' NuevoNodoEncriptado writes, while attribute nodes return their raw value.
            If n.Attributes Is Nothing OrElse n.Attributes.GetNamedItem("encrypted") Is Nothing Then
               Return n.InnerText
            Else
               Return Criptografia.Desencripta(n.InnerText)
            End If
         End If
      Else
         Return ""
      End If
   End Function

   Public Function XmlNode() As XmlNode
      Return node
   End Function

   Public Function SelectNodes(ByVal xpath As String) As List(Of XmlNodeEasy)
      Dim li As New List(Of XmlNodeEasy)
      For Each nn As XmlNode In node.SelectNodes(xpath)
         li.Add(New XmlNodeEasy(nn))
      Next
      Return li
   End Function

   Public Function SelectSingleNode(ByVal xpath As String) As XmlNodeEasy
      Dim n As XmlNode = node.SelectSingleNode(xpath)
      If n IsNot Nothing Then
         Return New XmlNodeEasy(n)
      Else
         ' A missing node gives a wrapper around a fresh empty root, so further lookups on it
         ' return "" instead of failing on Nothing.
         Return New XmlNodeEasy()
      End If
   End Function

   Public Function NuevoNodo(ByVal nombre As String) As XmlNodeEasy
      Dim n As XmlElement = xmlDoc.CreateElement(nombre)
      node.AppendChild(n)
      Dim nn As New XmlNodeEasy(n)
      ' Padre and Subnodos are set only by the wrapper that creates the child, so wrappers from
      ' SelectNodes or SelectSingleNode start without them.
      nn.Padre = Me
      Subnodos.Add(nn)
      Return nn
   End Function

   Public Function NuevoNodoEncriptado(ByVal nombre As String, ByVal valor As String) As XmlNodeEasy
      Dim n As XmlNodeEasy = NuevoNodo(nombre)
      n.InnerText = Criptografia.Encripta(valor)
      n.NuevoAtributo("encrypted", "yes")
      Return n
   End Function

   Public Function NuevoNodo(ByVal nombre As String, ByVal valor As String) As XmlNodeEasy
      Dim n As XmlNodeEasy = NuevoNodo(nombre)
      n.InnerText = valor
      Return n
   End Function

   Public Sub NuevoAtributo(ByVal nombre As String, ByVal valor As String)
      Dim a As XmlAttribute = xmlDoc.CreateAttribute(nombre)
      a.Value = valor
      node.Attributes.Append(a)
   End Sub

   Public Property InnerText() As String
      Get
         Return node.InnerText
      End Get
      Set(ByVal value As String)
         node.InnerText = value
      End Set
   End Property

   Private Subnodos As New List(Of XmlNodeEasy)
   Private Padre As XmlNodeEasy


   Public Function Serializable() As Object

      ' Leaf elements become their text, and other elements become a dictionary from child name to
      ' that child's own result, built recursively. Two children with the same name make
      ' Dictionary.Add throw.
      If node.ChildNodes.Count = 0 OrElse (node.ChildNodes.Count = 1 AndAlso node.ChildNodes.Item(0).NodeType = XmlNodeType.Text) Then     'no tiene subnodos o el subnodo es texto
         Return node.InnerText
      Else
         Dim p = From m In node.ChildNodes Select n = CType(m, XmlNode) Select New XmlNodeEasy(n)
         Dim m1 As New Dictionary(Of String, Object)
         For Each u In p
            m1.Add(u.node.Name, u.Serializable)
         Next
         Return m1
      End If

   End Function

   Public Shared Function Deserializar(ByVal tipo As Type, ByVal xml As XmlDocument) As Object
      If xml Is Nothing Then Return Nothing
      Dim ser As New XmlSerializer(tipo)
      Try
         ' Any deserialization error, such as a root element that doesn't match tipo, yields
         ' Nothing.
         Return ser.Deserialize(New XmlNodeReader(xml))
      Catch ex As Exception
         Return Nothing
      End Try
   End Function

   Public Shared Function Serializar(ByVal obj As Object) As XmlDocument
      Dim xml As New XmlDocument
      Using w As XmlWriter = xml.CreateNavigator().AppendChild()
         Dim s As New Xml.Serialization.XmlSerializer(obj.GetType)
         s.Serialize(w, obj)
      End Using
      Return xml
   End Function

   Public Sub NuevoNodoSerializado(ByVal obj As Object)
      Dim xml As XmlDocument = Serializar(obj)
      ' ImportNode copies the serialized element into this document, since nodes from another
      ' document can't be appended directly.
      Dim part As XmlNode = Me.xmlDoc.ImportNode(xml.FirstChild, True)
      Me.XmlNode.AppendChild(part)
   End Sub

   Public Function SelectSerializedNode(ByVal t As Type) As Object
      ' Looks for a child element named after the type, which is the root name XmlSerializer gives
      ' a class with no root override, so this reads back what NuevoNodoSerializado wrote.
      Dim n As XmlNode = node.SelectSingleNode(t.Name)
      If n Is Nothing Then Return Nothing
      Dim s As New XmlSerializer(t)
      Return s.Deserialize(New XmlNodeReader(n))
   End Function


End Class
End Namespace
