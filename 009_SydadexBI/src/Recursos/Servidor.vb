' Represents one server row of BI_SERVIDORES under a technology's Servidores collection, exposing
' its connection settings and running queries and connection tests through the repository. The
' effective connection string is either stored text or, with AutoConnectionString set, the
' technology's template transformed against an XML document built from the server name, database,
' authentication type, user and decrypted password. Passwords are kept in the row encrypted behind
' a "==" prefix, and the Password getter converts any plain value it finds. Each server owns a
' Databases collection created in the constructor and may point to an alternative server used in
' its place.
Imports System.Drawing
Imports System.IO
Imports System.Xml
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports DralaZa
Imports Sydadex.Framework
Imports Sydadex.Framework.Seguridad

Namespace Recursos
    <AttMetaClase(TiposBase.Servidor, TiposBase.Servidores)>
    Public NotInheritable Class Servidor
        Inherits ClaseBase

        Public Function Servidores() As Servidores
            Return Padre
        End Function
        Public Function Tecnologia() As Tecnologia
            Return Servidores.Tecnologia
        End Function
        Public Function Recursos() As Recursos
            ' Walks up through the Servidores parent to its Tecnologia, so the whole parent chain
            ' must be in place.
            Return Servidores.Tecnologia.Recursos()
        End Function

        Friend Function ServidorRow() As SydadexService.dsBingo.BI_SERVIDORESRow
            Return DataRow()
        End Function

        Public Property NombreServidor() As String
            Get
                Return ServidorRow.SERVIDOR
            End Get
            Set(ByVal Value As String)
                ServidorRow.SERVIDOR = Value
            End Set
        End Property
        Public Property TipoAutentificacion() As TiposAutentificacion
            Get
                Dim t As Type = GetType(TiposAutentificacion)
                ' Stored text that is not exactly an enum name, matched case-sensitively, reads as
                ' Windows.
                If [Enum].GetNames(t).Contains(ServidorRow.TIPO_AUTENTIFICACION) Then
                    Return [Enum].Parse(t, ServidorRow.TIPO_AUTENTIFICACION)
                Else
                    Return TiposAutentificacion.Windows
                End If
            End Get
            Set(ByVal Value As TiposAutentificacion)
                ServidorRow.TIPO_AUTENTIFICACION = Value.ToString
            End Set
        End Property
        Public Property Usuario() As String
            Get
                Return ServidorRow.USUARIO
            End Get
            Set(ByVal Value As String)
                ServidorRow.USUARIO = Value
            End Set
        End Property
        Private Property MiPassword() As String
            Get
                Return ServidorRow.PASSWORD
            End Get
            Set(ByVal Value As String)
                ServidorRow.PASSWORD = Value
            End Set
        End Property
        Public Property BaseDeDatos() As String
            Get
                Return ServidorRow.BASE_DE_DATOS
            End Get
            Set(ByVal Value As String)
                ServidorRow.BASE_DE_DATOS = Value
            End Set
        End Property
        Public Property FechaCreacion() As DateTime
            Get
                ' A null column returns Nothing, which for DateTime is DateTime.MinValue; the same
                ' holds for FechaModificacion below.
                If ServidorRow.IsFECHA_CREACIONNull Then Return Nothing
                Return ServidorRow.FECHA_CREACION
            End Get
            Set(ByVal Value As DateTime)
                ServidorRow.FECHA_CREACION = Value
            End Set
        End Property
        Public Property FechaModificacion() As DateTime
            Get
                If ServidorRow.IsFECHA_MODIFICACIONNull Then Return Nothing
                Return ServidorRow.FECHA_MODIFICACION
            End Get
            Set(ByVal Value As DateTime)
                ServidorRow.FECHA_MODIFICACION = Value
            End Set
        End Property

        Public Property AutoNombre() As Boolean
            Get
                Return ServidorRow.AUTO_NOMBRE
            End Get
            Set(ByVal Value As Boolean)
                ServidorRow.AUTO_NOMBRE = Value
            End Set
        End Property

        Public Property AutoConnectionString() As Boolean
            Get
                Return ServidorRow.AUTO_CONNECTION_STRING
            End Get
            Set(ByVal Value As Boolean)
                ServidorRow.AUTO_CONNECTION_STRING = Value
            End Set
        End Property
        Public Property ConectarLocalmente() As Boolean
            Get
                Return ServidorRow.CONECTAR_LOCALMENTE
            End Get
            Set(ByVal Value As Boolean)
                ServidorRow.CONECTAR_LOCALMENTE = Value
            End Set
        End Property

        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoServidor16()
        End Function
        Private Shared _IcoServidor16 As Bitmap
        Public Shared Function IcoServidor16() As Bitmap
            ' The image is decoded from the embedded Base64 data only on the first call and then
            ' shared by every instance.
            If _IcoServidor16 Is Nothing Then

                Dim b64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAF9JREFUOE9jYKAFaGtr+48NE2UXSCNI4f//DBg0zFCcBuHTDDIQZiheAxoaMG2GaSbaAJghIBrkKhAN0gwTJ+gCZJuQNRNtwKgLEKE9BGMBWwKBpQOYHMHUiCuV4UpEAHG766rsDgyTAAAAAElFTkSuQmCCAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="

                Using ms As New MemoryStream(Convert.FromBase64String(b64))
                    ' Copying into a new Bitmap lets the image outlive the memory stream closed by
                    ' Using, since GDI+ needs the source stream alive for an image loaded straight
                    ' from it.
                    _IcoServidor16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return _IcoServidor16
        End Function


        Public Property Databases() As Databases
        Public Sub New(ByVal padre As Servidores, ByVal dr As DataRow)
            MyBase.new(padre, dr)
            ' The Databases collection is created here, so every server has one from construction
            ' on.
            Databases = New Databases(Me)
        End Sub

        Public Property ServidorAlternativo() As Servidor

        ''' <summary>
        ''' Este método devuelve el servidor al que se debe recurrir para obtener la información del
        ''' cubo: o este mismo, o su alternativo.
        ''' </summary>
        Public Function ServidorEfectivo() As Servidor
            If ServidorAlternativo IsNot Nothing Then Return ServidorAlternativo
            Return Me
        End Function
        ''' <summary>
        ''' True only when ServidorAlternativo is set to a server other than this one.
        ''' </summary>
        Public Function EsServidorAlternativo() As Boolean
            Return ServidorEfectivo() IsNot Me
        End Function


        Public Overrides Function Relacionados() As System.Collections.Generic.IEnumerable(Of ClaseBase)
            Return New List(Of ClaseBase) From {Tecnologia.TiposDatos}
        End Function

        ''' <summary>
        ''' Failures come back as messages instead of exceptions: a reported error gives an
        ''' exclamation with its text, an exception gives a critical message with the exception's
        ''' text, and success gives an information message.
        ''' </summary>
        Public Function TestConexion() As General.SydadexMensaje
            Dim c As New SydadexService.ConexionInfo
            ' Authentication counts as Windows only for the Windows type; every other type sends
            ' False.
            c.AutentificacionWindows = TipoAutentificacion = TiposAutentificacion.Windows
            c.AutentificacionWindowsSpecified = True
            c.Proveedor = Tecnologia.TipoProveedor.ToString
            c.ConnectionString = ConnectionString
            Try
                Dim respuesta As RespuestaWeb = Repo.TestConexion(c, ConectarLocalmente)
                Return If(respuesta.TieneError, _
                        General.SydadexMensaje.Exclamacion(respuesta.TextoError), _
                        General.SydadexMensaje.Info("La conexión se ha establecido correctamente."))
            Catch ex As Exception
                Return General.SydadexMensaje.Critico(ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Carries the same settings that TestConexion sends, in the DralaZa type, with the SQL
        ''' text left empty, for ConexionEsquema to open a connection from.
        ''' </summary>
        Private Function ConexionInfo() As DralaZa.ConexionInfo
            Dim ci As New DralaZa.ConexionInfo
            ci.AutentificacionWindows = TipoAutentificacion = TiposAutentificacion.Windows
            ci.Proveedor = Tecnologia.TipoProveedor.ToString
            ci.ConnectionString = ConnectionString
            ci.SQL = String.Empty
            Return ci
        End Function

        Public Function ConexionEsquema() As Conexion
            Return Conexion.Create(ConexionInfo)
        End Function
        ''' <summary>
        ''' HaLeidoHijos is cleared first so that LeeHijos does not treat the children as already
        ''' read.
        ''' </summary>
        Public Sub Actualizar()
            HaLeidoHijos = False
            LeeHijos()
        End Sub
        Public Property ConnectionString() As String
            Get
                ' With AutoConnectionString set, the stored CONNECTION_STRING is ignored; without
                ' a technology the result is an empty string.
                If AutoConnectionString Then
                    If Tecnologia() IsNot Nothing Then
                        Dim bng As String = Tecnologia().ConnectionString
                        ' The technology's template is applied to the XML from DocumentoXML, so
                        ' changing the server, database, user or password changes the result on
                        ' the next read.
                        Return New General.Bngml(bng).TransformarXML(DocumentoXML())
                    Else
                        Return ""
                    End If
                Else
                    Return ServidorRow.CONNECTION_STRING
                End If
            End Get
            Set(ByVal Value As String)
                ServidorRow.CONNECTION_STRING = Value
            End Set
        End Property

        ''' <summary>
        ''' Builds ROOT with one child element per setting; Password goes through its getter, so the
        ''' template sees the decrypted text and the read may also re-encrypt a plain stored value.
        ''' </summary>
        Private Function DocumentoXML() As XmlDocument
            Dim d As New XmlDocument
            Dim n As XmlNode = d.CreateElement("ROOT")
            CreaElement(n, "SERVIDOR", NombreServidor)
            CreaElement(n, "DATABASE", BaseDeDatos)
            CreaElement(n, "TIPO_AUTENTIFICACION", TipoAutentificacion.ToString)
            CreaElement(n, "USUARIO", Usuario)
            CreaElement(n, "PASSWORD", Password)
            d.AppendChild(n)
            Return d
        End Function
        Private Shared Function CreaElement(ByVal n As XmlNode, ByVal name As String, ByVal value As String) As XmlElement
            Dim o As XmlElement = n.OwnerDocument.CreateElement(name)
            ' Empty values still get an element, only without text, so the template always finds
            ' all five element names.
            If Not value = "" Then o.InnerText = value
            n.AppendChild(o)
            Return o
        End Function

        Public Overrides Property Nombre() As String
            Get
                ' For server "srv01" and database "ventas" the automatic name is "srv01.ventas";
                ' with no database it is just "srv01". The setter still writes the base name,
                ' which is ignored while AutoNombre stays True.
                If AutoNombre Then
                    Dim result As String = NombreServidor
                    If Not BaseDeDatos = "" Then result &= "." & BaseDeDatos
                    Return result
                Else
                    Return MyBase.Nombre
                End If
            End Get
            Set(ByVal Value As String)
                MyBase.Nombre = Value
            End Set
        End Property

        Public Function EjecutarConsulta(ByVal sql As String) As DataTable
            ' Defaults to at most 100000 rows and a 60-second timeout.
            Return EjecutarConsulta(sql, 100000, 60)
        End Function

        Public Function EjecutarConsulta(ByVal sql As String, ByVal maxRegistros As Integer, ByVal segundosTimeout As Integer) As DataTable
            ' For a technology whose name contains ORACLE in any case, a query starting with
            ' upper-case "WITH" is wrapped, so "WITH x AS (...) SELECT ..." becomes "SELECT * FROM
            ' (WITH x AS (...) SELECT ...)".
            If sql.StartsWith("WITH") And Tecnologia.Nombre.ToUpperInvariant.Contains("ORACLE") Then sql = String.Format("SELECT * FROM ({0})", sql)
            Dim r As RespuestaWeb = Repo.EjecutarConsulta(sql, Me, maxRegistros, segundosTimeout)
            ' An error reported by the repository becomes a SydadexException carrying its text;
            ' otherwise the result table is returned.
            If r.TieneError Then
                Throw New General.SydadexException(r.TextoError)
            Else
                Return r.Tabla
            End If

        End Function


        Public Property Password() As String
            Get
                Dim p As String = MiPassword
                ' The "==" prefix marks encrypted text; a decryption failure yields an empty
                ' string instead of an exception.
                If p.StartsWith("==") Then
                    Try
                        Return Criptografia.Desencripta(p.Substring(2))
                    Catch ex As Exception
                        Return String.Empty
                    End Try
                Else
                    ' A plain stored value is encrypted into the row through the setter during
                    ' this read, and the plain text is returned: for stored "abc" the row then
                    ' holds "==" followed by the encryption of "abc", so the next read decrypts
                    ' it.
                    Password = p
                    Return p
                End If
            End Get

            Set(ByVal Value As String)
                Try
                    ' If encryption fails, a critical message box is shown and the stored password
                    ' stays as it was.
                    MiPassword = "==" & Criptografia.Encripta(Value)
                Catch ex As Exception
                    BoxBI.MensajeCritico("Ha ocurrido un problema al encriptar el password de la conexión.")
                End Try
            End Set
        End Property

    End Class

End Namespace
