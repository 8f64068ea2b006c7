' Models a physical database as a tree: a DatabaseReal holds TablaReal children, and each
' TablaReal holds CampoReal children. Both levels are read on demand from
' Databases.ConexionEsquemaBase inside LeerHijos, guarded by HaLeidoHijos. The loops there discard
' each new instance because it receives its parent through the ClaseBase constructor. TablasReales
' and CamposReales later read the instances back from Hijos. OlvidarTablas and OlvidarCampos clear
' the flag so that the next read queries the schema again.
Imports DralaZa
Imports Sydadex.BI.Core
Imports Sydadex.Framework
Imports Sydadex.Framework.General

Namespace Recursos
<AttMetaClase(TiposBase.DatabaseReal, TiposBase.Databases)>
Public NotInheritable Class DatabaseReal
   Inherits ClaseBase

   Private _NombreCatalogo As String

   ''' <summary>
   ''' Bracketed form of the catalogue name, when StringUtils.EncorchetaSiToca decides that brackets
   ''' are needed.
   ''' </summary>
   Public Function NombreCatalogoSeguro() As String
      Return StringUtils.EncorchetaSiToca(NombreCatalogo)
   End Function

   Public Property NombreCatalogo As String
      Get
         Return _NombreCatalogo
      End Get
      Set(value As String)
         _NombreCatalogo = value
      End Set
   End Property

   Public Sub New(ByVal padre As Databases, ByVal miNombreCatalogo As String)
      MyBase.New(padre, Nothing)


      If (padre Is Nothing) Then Throw New ArgumentNullException("padre")
      If (miNombreCatalogo Is Nothing) Then Throw New ArgumentNullException(NameOf(miNombreCatalogo))

      NombreCatalogo = miNombreCatalogo

      ' Tables stay in the order the schema returns rather than being sorted by name.
      OrdenarHijosAlfabeticamente = False

      ' Called after NombreCatalogo is assigned, because Nombre is derived from it.
      NombreCambiado_Click()
   End Sub

   Public Overrides Function IconoElemento() As System.Drawing.Bitmap
      Return Catalogos.Catalogo.IcoServidorDatabase16()
   End Function

   Public Function Databases() As Databases
      Return Padre()
   End Function

   Public Function Servidor() As Servidor
      Return Me.Databases.Servidor
   End Function

   ''' <summary>
   ''' An empty catalogue name falls back to the server's name. The setter ignores its value and
   ''' only raises the name-changed handling, so the name can change only through NombreCatalogo.
   ''' </summary>
   Public Overrides Property Nombre() As String
      Get
         If (NombreCatalogo = String.Empty) Then
            Return Servidor.Nombre
         Else
            Return NombreCatalogo
         End If
      End Get
      Set(ByVal value As String)
         NombreCambiado_Click()
      End Set
   End Property

   ''' <summary>
   ''' Case-insensitive match against both the raw and the bracketed name. For example, if
   ''' NombreCatalogoSeguro gives "[Mi Base]", both "mi base" and "[MI BASE]" return True.
   ''' </summary>
   Public Function SeLlama(presunto As String) As Boolean
      Dim es = {NombreCatalogo.ToUpperInvariant, NombreCatalogoSeguro.ToUpperInvariant}
      Return es.Contains(presunto.ToUpperInvariant)
   End Function


   Public Overrides Function PuedeTenerHijos() As Boolean
      Return True
   End Function

   ''' <summary>
   ''' Read errors are shown only when the Databases parent is a Servidor. Otherwise they are
   ''' swallowed silently.
   ''' </summary>
   Protected Overrides Sub LeeHijos()
      Try
         LeerHijos()
      Catch ex As Exception
         If TypeOf Me.Databases.Padre Is Servidor Then
            BoxBI.Mensaje("Problema al leer las tablas disponibles", ex)
         End If
      End Try
   End Sub

   Private Sub LeerHijos()
      ' With no server, the flag stays False, so a later call tries again.
      If Servidor Is Nothing Then Exit Sub

      If Not HaLeidoHijos Then
         ' The flag is set before reading, so a read that throws is not retried until
         ' OlvidarTablas clears the flag.
         HaLeidoHijos = True

         Dim start = DateTime.Now

         Dim tablas = Databases.ConexionEsquemaBase.Tablas(NombreCatalogo)
         ' When a catalogue is present, only tables it reports as visible are kept.
         If Databases.Catalogo IsNot Nothing Then
            tablas = tablas.Where(Function(t) Databases.Catalogo.TablaVisible(t)).ToList
         End If

         ' Caps the tree at 1000 tables. With 1500 visible tables, the user gets an info message
         ' and only the first 1000 are kept.
         Dim maxTablas = 1000
         If tablas.Count > maxTablas Then
            Dim sb As New Text.StringBuilder
            sb.AppendLine($"Existen {tablas.Count} tablas en esta base de datos. Solo se mostrarán las {maxTablas} primeras.")
            sb.AppendLine()
            sb.AppendLine("Puede seleccionar o excluir las tablas visibles desde las propiedades del catálogo (""filtro de tablas visibles"").")

            BoxBI.MensajeInfo(sb.ToString)
            tablas = tablas.Take(maxTablas)
         End If


         Trace.WriteLine($"Leido esquema en {Now.Subtract(start).TotalSeconds} segundos ({tablas.Count} tablas)")

         start = DateTime.Now
         For Each t In tablas
            ' The instance is not stored here. TablasReales finds it later among Hijos.
            Dim tr = New TablaReal(Me, t)
         Next

         Trace.WriteLine($"Creadas 'tablas real' en {Now.Subtract(start).TotalSeconds} segundos")

         start = DateTime.Now
      End If
   End Sub

   Public Sub OlvidarTablas()
      HaLeidoHijos = False
   End Sub


   ''' <summary>
   ''' Case-insensitive comparison with Nombre, so "esquema.tabla" or a bare table name must be
   ''' passed in the same form Nombre produces. Returns Nothing when nothing matches.
   ''' </summary>
   Public Function BuscarTabla(nombreCompletoTabla As String) As TablaReal
      Return TablasReales.Where(Function(p) p.Nombre.ToUpperInvariant = nombreCompletoTabla.ToUpperInvariant).FirstOrDefault()
   End Function

   Public Function BuscarTabla(miEsquema As String, nombreTablaSeguro As String) As TablaReal
      ' With no schema, the first table whose bracketed name matches is returned, whatever its
      ' schema.
      If String.IsNullOrEmpty(miEsquema) Then
         Return TablasReales.Where(Function(tr) tr.NombreTablaSeguro.ToUpperInvariant = nombreTablaSeguro.ToUpperInvariant).FirstOrDefault()
      Else
         Return TablasReales.Where(Function(tr) tr.NombreTablaSeguro.ToUpperInvariant = nombreTablaSeguro.ToUpperInvariant _
                                                And tr.NombreEsquema.ToUpperInvariant = miEsquema.ToUpperInvariant).FirstOrDefault()
      End If
   End Function

   ''' <summary>
   ''' DirectCast throws if any child is not a TablaReal. ToList returns a snapshot of the current
   ''' children.
   ''' </summary>
   Public Function TablasReales() As IEnumerable(Of TablaReal)
      Return Me.Hijos.Select(Function(tb) DirectCast(tb, TablaReal)).ToList
   End Function


   ''' <summary>
   ''' Shows a message and returns Nothing on failure, so callers must check the result.
   ''' </summary>
   Public Function EstructuraDataTable() As DataTable
      Try
         Return Databases.ConexionEsquemaBase.TablasDataTable(NombreCatalogo)
      Catch ex As Exception
         BoxBI.Mensaje("Problema al leer la estructura de la base de datos", ex)
         Return Nothing
      End Try
   End Function


End Class

''' <summary>
''' A table or view found in the parent database's schema. Its children are CampoReal columns, read
''' on demand.
''' </summary>
<AttMetaClase(TiposBase.TablaReal, TiposBase.DatabaseReal)>
Public NotInheritable Class TablaReal
   Inherits ClaseBase

   Public Property NombreEsquema As String
   Public Property NombreTabla As String
   Public Property TipoTabla As String

   Public Sub New(ByVal padre As DatabaseReal, ByVal miInfo As TablaRealInfo)
      MyBase.New(padre, Nothing)

      If miInfo Is Nothing Then Throw New SydadexArgumentoNulo("miInfo")

      NombreEsquema = miInfo.NombreEsquema
      NombreTabla = miInfo.NombreTabla
      TipoTabla = miInfo.TipoTabla

      NombreCambiado_Click()
      ActualizarIcono()

      Me.OrdenarHijosAlfabeticamente = False
   End Sub

   Public Function NombreTablaSeguro() As String
      ' Strips single quotes from both ends before optional bracketing, so "'Ventas'" becomes
      ' "Ventas" first.
      Return StringUtils.EncorchetaSiToca(NombreTabla.TrimEnd("'"c).TrimStart("'"c))
   End Function

   ''' <summary>
   ''' Composed as schema, dot, then the bracketed table name: with NombreEsquema "dbo" this yields
   ''' "dbo." followed by NombreTablaSeguro. The empty setter silently discards assignments.
   ''' </summary>
   Public Overrides Property Nombre() As String
      Get
         If String.IsNullOrEmpty(NombreEsquema) Then
            Return NombreTablaSeguro()
         Else
            Return NombreEsquema & "." & NombreTablaSeguro()
         End If
      End Get
      Set(ByVal value As String)
      End Set
   End Property

   Public Overrides Function AdmiteDrag() As Boolean
      Return True
   End Function

   Public Function CatalogoPadre() As Catalogos.Catalogo
      Return Ascendiente(TiposBase.Catalogo)
   End Function

   ''' <summary>
   ''' Catalogue tables whose TablaReal is this very instance, compared by reference. The result is
   ''' an empty list when there is no ancestor catalogue.
   ''' </summary>
   Public Function TablasImportadas() As IEnumerable(Of Catalogos.Tabla)
      Dim resultado As IEnumerable(Of Catalogos.Tabla)
      If CatalogoPadre() IsNot Nothing Then
         resultado = CatalogoPadre.Tablas.Where(Function(t) t.TablaReal Is Me).ToList
      Else
         resultado = New List(Of Catalogos.Tabla)
      End If
      Return resultado
   End Function

   ''' <summary>
   ''' Holds the first imported table so that its ElementoEliminado event can reset this table's
   ''' icon.
   ''' </summary>
   Private WithEvents TablaImportada As Catalogos.Tabla

   ''' <summary>
   ''' Also rebinds TablaImportada as a side effect. Imported tables get the green check, other
   ''' tables get the plain table icon, and a missing database or any exception falls back to the
   ''' base icon.
   ''' </summary>
   Public Overrides Function IconoElemento() As System.Drawing.Bitmap
      Try
         TablaImportada = Nothing
         If DatabaseReal IsNot Nothing Then
            If CatalogoPadre() IsNot Nothing Then
               TablaImportada = TablasImportadas.FirstOrDefault()
               If TablaImportada IsNot Nothing Then
                  Return Catalogos.Catalogo.IcoCheckVerde16
               End If
            End If
            Return Catalogos.Catalogo.IcoTabla16
         End If
      Catch ex As Exception
      End Try
      Return MyBase.IconoElemento()
   End Function

   Private Sub TablaImportada_ElementoEliminado() Handles TablaImportada.ElementoEliminado
      TablaImportada = Nothing
      ' Sets Ico16 directly instead of waiting for IconoElemento to be called again.
      Ico16 = Catalogos.Catalogo.IcoTabla16
   End Sub


   Public Function DatabaseReal() As DatabaseReal
      Return Padre()
   End Function

   ''' <summary>
   ''' Exact, case-sensitive match, unlike BuscarTabla. Field names are stored in EncorchetaSiToca
   ''' form, so callers must pass that form.
   ''' </summary>
   Public Function BuscarCampo(nombreCampo As String) As CampoReal
      For Each cr In CamposReales
         If cr.Nombre = nombreCampo Then Return cr
      Next
      Return Nothing
   End Function

   Public Overrides Function PuedeTenerHijos() As Boolean
      Return True
   End Function

   Protected Overrides Sub LeeHijos()
      Try
         LeerHijos()
      Catch ex As Exception
         ' Holding Ctrl suppresses the error message, and the failure is then ignored.
         If Not My.Computer.Keyboard.CtrlKeyDown Then
            BoxBI.Mensaje("Problema al leer los campos disponibles", ex)
         End If
      End Try
   End Sub

   ''' <summary>
   ''' Returns Nothing after showing a message when reading fails.
   ''' </summary>
   Public Function EstructuraDataTable() As DataTable
      Try
         Return DatabaseReal.Databases.ConexionEsquemaBase.CamposDataTable(DatabaseReal.NombreCatalogo, NombreEsquema, NombreTabla)
      Catch ex As Exception
         BoxBI.Mensaje("Problema al leer la estructura de la tabla", ex)
         Return Nothing
      End Try
   End Function

   Private Sub LeerHijos()
      ' Same lazy-read rules as DatabaseReal: no server leaves the flag unset, and the flag is set
      ' before the query runs.
      If DatabaseReal.Servidor Is Nothing Then Exit Sub

      If Not HaLeidoHijos Then
         HaLeidoHijos = True

         Dim campos = DatabaseReal.Databases.ConexionEsquemaBase.Campos(DatabaseReal.NombreCatalogo, NombreEsquema, NombreTabla)
         For Each c In campos
            Dim cr = New CampoReal(Me, c)
         Next
      End If
   End Sub

   Public Sub OlvidarCampos()
      HaLeidoHijos = False
   End Sub

   Public Function CamposReales() As IEnumerable(Of CampoReal)
      Return Me.Hijos.Select(Function(h) DirectCast(h, CampoReal)).ToList
   End Function

End Class

''' <summary>
''' A column of a TablaReal, holding its type, length, precision and scale, and whether it belongs
''' to the primary key.
''' </summary>
<AttMetaClase(TiposBase.CampoReal, TiposBase.TablaReal)>
Public NotInheritable Class CampoReal
   Inherits ClaseBase

   Private _Nombre As String
   Public Property TipoDato As TipoDato
   Public Property CharLongitud As Integer
   ' Numeric
   Public Property NumericPrecision As Integer
   Public Property NumericEscala As Integer

   Public Property EsPK As Boolean

   Public Sub New(ByVal padre As TablaReal, ByVal miCampo As CampoRealInfo)
      MyBase.New(padre, Nothing)
      If miCampo Is Nothing Then Throw New SydadexArgumentoNulo("miCampo")

      ' Goes through the Nombre setter, so the name-changed handling runs here as well.
      Nombre = StringUtils.EncorchetaSiToca(miCampo.Nombre)
      Me.EsPK = miCampo.EsPk
      Dim sv = padre.DatabaseReal.Servidor
      ' The type is resolved through the server's technology, so the parent chain must already
      ' reach a Servidor. TipoDatoDBCompleto copes with a Nothing result.
      TipoDato = sv.Tecnologia.TiposDatos.BuscarTipoDato(miCampo.DataType)
      CharLongitud = miCampo.CharLongitud
      NumericPrecision = miCampo.NumericPrecision
      NumericEscala = miCampo.NumericEscala
   End Sub

   Public Overrides Function IconoElemento() As System.Drawing.Bitmap
      If EsPK Then
         Return Catalogos.Campo.IcoCampoPK16()
      Else
         Return Catalogos.Catalogo.IcoCampo16()
      End If
   End Function

   Public Function TablaReal() As TablaReal
      Return Padre()
   End Function

   Public Overrides Property Nombre() As String
      Set(ByVal nuevoNombre As String)
         _Nombre = nuevoNombre
         Me.NombreCambiado_Click()
      End Set
      Get
         Return _Nombre
      End Get
   End Property

   ''' <summary>
   ''' The type flags choose the suffix. A type named "decimal" with precision 18 and scale 2 yields
   ''' "decimal(18,2)", precision alone yields "name(18)", a character length of 50 yields
   ''' "name(50)", and an unknown type yields an empty string.
   ''' </summary>
   Public ReadOnly Property TipoDatoDBCompleto() As String
      Get
         Dim mTipoDato = TipoDato
         If mTipoDato IsNot Nothing Then
            If (mTipoDato.TieneNumPrecision And mTipoDato.TieneNumEscala) Then
               Return (mTipoDato.Nombre & "(" + Me.NumericPrecision.ToStringInvariant & "," & Me.NumericEscala.ToStringInvariant & ")")
            ElseIf (mTipoDato.TieneNumPrecision) Then
               Return (mTipoDato.Nombre & "(" + Me.NumericPrecision.ToStringInvariant & ")")
            ElseIf (mTipoDato.TieneCharLongitud) Then
               Return (mTipoDato.Nombre & "(" + Me.CharLongitud.ToStringInvariant & ")")
            Else
               Return (mTipoDato.Nombre)
            End If
         Else
            Return ""
         End If
      End Get
   End Property
End Class
End Namespace
