' Represents one column of a catalog table as a wrapper over a BI_CAMPOS data row; most properties
' read and write that row directly on each access. The parent Campos collection leads to the Tabla
' and its Catalogo, which the field uses for relation checks, its qualified name and queries.
' Resolving the data type takes two steps: the technology id on the row is looked up first, then
' the type id is looked up within that technology. Icons are built once and shared through static
' fields, and changing Estado or EsId refreshes the shown icon. Dropping one field onto another
' creates a relation from the dropped field's table to this one, unless that would form a loop.
Imports Sydadex.BI.SydadexService.dsBingo
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Core
Imports Sydadex.Framework

Namespace Catalogos
<AttMetaClase(TiposBase.Campo, TiposBase.Campos)> Public NotInheritable Class Campo
    Inherits Core.ClaseBase
    ''' <summary>
    ''' Shared icons, built on the first request by IcoCampo16 and IcoCampoPK16 and then returned to
    ''' every Campo instance.
    ''' </summary>
    Private Shared _IcoCampo16 As Bitmap
    Private Shared _IcoCampoPK16 As Bitmap
    Public Function Campos() As Campos
        Return Padre()
    End Function
    Public Function Tabla() As Tabla
        Return Campos.Tabla
    End Function
    ''' <summary>
    ''' Follows the parent chain Campos, Tabla, Catalogo on each call; nothing is stored.
    ''' </summary>
    Public Function Catalogo() As Catalogo
        Return Campos.Tabla.Catalogo()
    End Function
    ''' <summary>
    ''' Technology of the field's data type, kept as a nullable id on the row. A null column reads
    ''' as Nothing, and assigning Nothing clears the column. It is private so that callers change it
    ''' only through TipoDato, which keeps it in step with the type.
    ''' </summary>
    Private Property MiTecnologiaTipoDato As Tecnologia
        Get
            Dim t As Recursos.Tecnologia
            If Not CampoRow.IsID_TECNOLOGIA_TIPO_DATONull Then
                t = BuscarPrimo(CampoRow.ID_TECNOLOGIA_TIPO_DATO, Repo.Ds.BI_TECNOLOGIAS)
            Else
                t = Nothing
            End If
            Return t
        End Get
        Set(ByVal value As Recursos.Tecnologia)
            If value Is Nothing Then
                CampoRow.SetID_TECNOLOGIA_TIPO_DATONull()
            Else
                CampoRow.ID_TECNOLOGIA_TIPO_DATO = value.Id()
            End If
        End Set
    End Property
    ''' <summary>
    ''' A type id is looked up within a technology, so MiTecnologiaTipoDato is passed as the lookup
    ''' scope. If the row has a type id but no technology id, Nothing is passed as that scope.
    ''' </summary>
    Private Property MiTipoDato As TipoDato
        Get
            Dim t As Recursos.TipoDato
            If Not CampoRow.IsID_TIPO_DATONull Then
                t = BuscarPrimo(MiTecnologiaTipoDato, CampoRow.ID_TIPO_DATO, Repo.Ds.BI_TIPOS_DATO)
            Else
                t = Nothing
            End If
            Return t
        End Get
        Set(ByVal value As TipoDato)
            If value Is Nothing Then
                CampoRow.SetID_TIPO_DATONull()
            Else
                CampoRow.ID_TIPO_DATO = value.Id
            End If
        End Set
    End Property
    ''' <summary>
    ''' Typed view of the underlying DataRow. The cast depends on the row coming from BI_CAMPOS,
    ''' which NuevoCampo and the Campos child definition supply.
    ''' </summary>
    Friend Function CampoRow() As SydadexService.dsBingo.BI_CAMPOSRow
        Return DataRow
    End Function
    Public Property CharLongitud As Integer
        Get
            Return CampoRow.CHAR_LONGITUD
        End Get
        Set(ByVal value As Integer)
            CampoRow.CHAR_LONGITUD = value
        End Set
    End Property
    Public Property Precision As Integer
        Get
            Return CampoRow.PRECISION
        End Get
        Set(ByVal value As Integer)
            CampoRow.PRECISION = value
        End Set
    End Property
    Public Property Escala As Integer
        Get
            Return CampoRow.ESCALA
        End Get
        Set(ByVal value As Integer)
            CampoRow.ESCALA = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as the enum member's name in text. Text that is not an exact member name reads back
    ''' as Correcto instead of failing, for example "correcto" in lower case.
    ''' </summary>
    Public Property Estado As TiposEstadoCampo
        Get
            Dim miEnum As Type = GetType(TiposEstadoCampo)
            If miEnum.GetEnumNames().Contains(CampoRow.ESTADO) Then
                Return [Enum].Parse(miEnum, CampoRow.ESTADO)
            Else
                Return TiposEstadoCampo.Correcto
            End If
        End Get
        Set(ByVal value As TiposEstadoCampo)
            ' The icon is refreshed because IconoElemento shows the error icon for any state other
            ' than Correcto.
            CampoRow.ESTADO = value.ToString
            ActualizarIcono()
        End Set
    End Property

    ''' <summary>
    ''' Marks the field as an identifier. The icon is refreshed because IconoElemento picks the key
    ''' icon for identifier fields. EsPK reads and writes through this property.
    ''' </summary>
    Public Property EsId As Boolean
        Get
            Return CampoRow.ES_ID
        End Get
        Set(ByVal value As Boolean)
            CampoRow.ES_ID = value
            ActualizarIcono()
        End Set
    End Property
    Public Property EsDescripcion As Boolean
        Get
            Return CampoRow.ES_DESCRIPCION
        End Get
        Set(ByVal value As Boolean)
            CampoRow.ES_DESCRIPCION = value
        End Set
    End Property
    Public Property EsCodigo As Boolean
        Get
            Return CampoRow.ES_CODIGO
        End Get
        Set(ByVal value As Boolean)
            CampoRow.ES_CODIGO = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text in the same way as Estado; text that is not a member name reads as Ninguna.
    ''' </summary>
    Public Property TipoAgregacion As TiposAgregacion
        Get
            Dim miEnum As Type = GetType(TiposAgregacion)
            If miEnum.GetEnumNames().Contains(CampoRow.TIPO_AGREGACION) Then
                Return [Enum].Parse(miEnum, CampoRow.TIPO_AGREGACION)
            Else
                Return TiposAgregacion.Ninguna
            End If
        End Get
        Set(ByVal value As TiposAgregacion)
            CampoRow.TIPO_AGREGACION = value.ToString
        End Set
    End Property

    Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
        Return IcoCampo16()
    End Function
    ''' <summary>
    ''' Decodes the embedded image once and stores it. A separate Bitmap is made from the
    ''' stream-loaded image because an image from FromStream needs its stream to stay open, and this
    ''' stream is disposed at End Using.
    ''' </summary>
    Public Shared Function IcoCampo16() As Bitmap
        If _IcoCampo16 Is Nothing Then
            Dim EnBase64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAFdJREFUOE9jYBhEoOE/AwMpGMPpIM3EAqxqYYKEXAGyhCgDsLkG2RKcXsCniCQDsDmVZAPQDSHLAGRDyDYAZgjRBuCLSoLRSExiwpkOCCUiZHliLKKHGgCTaXSzzuAnAgAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
            Using stream As New IO.MemoryStream(Convert.FromBase64String(EnBase64))
                _IcoCampo16 = New Bitmap(Bitmap.FromStream(stream))
            End Using
        End If
        Return _IcoCampo16
    End Function
    Public Shared Function IcoCampoPK16() As Bitmap
        If _IcoCampoPK16 Is Nothing Then
            Dim EnBase64 As String = "Qk02BQAAAAAAADYEAAAoAAAAEAAAABAAAAABAAgAAAAAAAAAAADEDgAAxA4AAAABAAAAAQAAAAAA/wAAgP8AgAD/AICA/4AAAP+AAID/gIAA/8DAwP+ZqKz/2Ons/wAgQP8AIGD/ACCA/wAgoP8AIMD/ACDg/wBAAP8AQCD/AEBA/wBAYP8AQID/AECg/wBAwP8AQOD/AGAA/wBgIP8AYED/AGBg/wBggP8AYKD/AGDA/wBg4P8AgAD/AIAg/wCAQP8AgGD/AICA/wCAoP8AgMD/AIDg/wCgAP8AoCD/AKBA/wCgYP8AoID/AKCg/wCgwP8AoOD/AMAA/wDAIP8AwED/AMBg/wDAgP8AwKD/AMDA/wDA4P8A4AD/AOAg/wDgQP8A4GD/AOCA/wDgoP8A4MD/AODg/0AAAP9AACD/QABA/0AAYP9AAID/QACg/0AAwP9AAOD/QCAA/0AgIP9AIED/QCBg/0AggP9AIKD/QCDA/0Ag4P9AQAD/QEAg/0BAQP9AQGD/QECA/0BAoP9AQMD/QEDg/0BgAP9AYCD/QGBA/0BgYP9AYID/QGCg/0BgwP9AYOD/QIAA/0CAIP9AgED/QIBg/0CAgP9AgKD/QIDA/0CA4P9AoAD/QKAg/0CgQP9AoGD/QKCA/0CgoP9AoMD/QKDg/0DAAP9AwCD/QMBA/0DAYP9AwID/QMCg/0DAwP9AwOD/QOAA/0DgIP9A4ED/QOBg/0DggP9A4KD/QODA/0Dg4P+AAAD/gAAg/4AAQP+AAGD/gACA/4AAoP+AAMD/gADg/4AgAP+AICD/gCBA/4AgYP+AIID/gCCg/4AgwP+AIOD/gEAA/4BAIP+AQED/gEBg/4BAgP+AQKD/gEDA/4BA4P+AYAD/gGAg/4BgQP+AYGD/gGCA/4BgoP+AYMD/gGDg/4CAAP+AgCD/gIBA/4CAYP+AgID/gICg/4CAwP+AgOD/gKAA/4CgIP+AoED/gKBg/4CggP+AoKD/gKDA/4Cg4P+AwAD/gMAg/4DAQP+AwGD/gMCA/4DAoP+AwMD/gMDg/4DgAP+A4CD/gOBA/4DgYP+A4ID/gOCg/4DgwP+A4OD/wAAA/8AAIP/AAED/wABg/8AAgP/AAKD/wADA/8AA4P/AIAD/wCAg/8AgQP/AIGD/wCCA/8AgoP/AIMD/wCDg/8BAAP/AQCD/wEBA/8BAYP/AQID/wECg/8BAwP/AQOD/wGAA/8BgIP/AYED/wGBg/8BggP/AYKD/wGDA/8Bg4P/AgAD/wIAg/8CAQP/AgGD/wICA/8CAoP/AgMD/wIDg/8CgAP/AoCD/wKBA/8CgYP/AoID/wKCg/8CgwP/AoOD/wMAA/8DAIP/AwED/wMBg/8DAgP/AwKD/8Pv//5hOAP+AgID/AAD//wD/AP8A/////wAA//8A/////wD//////////////////////wAAAP///////////////wADAwAA/////////////wADAPsDAP///////////wADAPsA+wD/////////AAADAPsA+wCk////AAAAAAMDAPsA+wCk////AAMDAwMA//sA+wCk////AAP/+//7A/sA+wCk/////wD/+/sD+/8D+wCk//////8A+/sD+wP7/wAA////////pKQDAAP7A/v/AP///////wD/AP8AA/sD+wD///////8A+6QAA/sD+/8A/////////wD7+6T7+/8A////////////AACkAAAA//////////////////////////////8="
            Using stream As New IO.MemoryStream(Convert.FromBase64String(EnBase64))
                _IcoCampoPK16 = New Bitmap(Bitmap.FromStream(stream))
            End Using
        End If
        Return _IcoCampoPK16
    End Function
    Public Sub New(ByVal padre As Campos, ByVal dr As DataRow)
        MyBase.New(padre, dr)
    End Sub
    ''' <summary>
    ''' The error icon for a state other than Correcto comes first; EsId chooses the key icon only
    ''' among correct fields.
    ''' </summary>
    Public Overrides Function IconoElemento() As Bitmap
        If Estado = TiposEstadoCampo.Correcto Then
            If EsId Then
                Return Campo.IcoCampoPK16
            Else
                Return Campo.IcoCampo16
            End If
        Else
            Return IcoError16()
        End If
    End Function
    ''' <summary>
    ''' Accepts a drop only from a field whose catalog is the same object as this field's catalog.
    ''' Other element kinds and fields from other catalogs are refused, and a null argument throws.
    ''' </summary>
    Public Overrides ReadOnly Property AdmiteElDrop(ByVal h As Core.ClaseBase) As Boolean
        Get
            If h Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("h")
            If h.Tipo = TiposBase.Campo AndAlso DirectCast(h, Campo).Tabla.Catalogo Is Tabla.Catalogo Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Builds a relation with the dropped field's table as Tabla1 and this field's table as Tabla2,
    ''' with one field on each side. If this table can already reach the source table, adding source
    ''' to this would close a loop, so a critical message is shown and nothing is created.
    ''' RelacionesCambiadas runs only after both tables and both field lists are assigned.
    ''' </summary>
    Public Overrides Sub ElementoDrop(ByVal o As Core.ClaseBase)
        If o Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("o")
        If o.Tipo = TiposBase.Campo Then
            ' Implicit narrowing from ClaseBase; this holds because Tipo was checked to be Campo.
            Dim orig As Campo = o
            If Tabla.SePuedeLlegarA(orig.Tabla) Then
                BoxBI.Mensaje(General.SydadexMensaje.Critico("No es posible crear esta relación. Crearía un bucle entre tablas."))
            Else
                Dim rel As Relacion = Tabla.Catalogo.Relaciones.NuevaRelacion
                rel.Tabla1 = orig.Tabla
                rel.Tabla2 = Me.Tabla
                Dim c1 As New Generic.List(Of Campo)
                c1.Add(orig)
                Dim c2 As New Generic.List(Of Campo)
                c2.Add(Me)
                rel.Campos1 = c1
                rel.Campos2 = c2
                rel.Relaciones.RelacionesCambiadas()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Table alias, a dot and the field name; alias T and field X give T.X. ActualizarLOV puts this
    ''' text directly into its SELECT.
    ''' </summary>
    Public Function NombreCompleto() As String
        Return Tabla.NombreAlias & "." & Nombre
    End Function
    ''' <summary>
    ''' Setting a type also stores its technology so that the two-step lookup in the getter
    ''' resolves. Setting Nothing clears both ids.
    ''' </summary>
    Public Property TipoDato As TipoDato
        Get
            Return MiTipoDato
        End Get
        Set(ByVal value As TipoDato)
            MiTipoDato = value
            If value Is Nothing Then
                MiTecnologiaTipoDato = Nothing
            Else
                MiTecnologiaTipoDato = value.Tecnologia
            End If
        End Set
    End Property
    ''' <summary>
    ''' Precision with scale takes priority over precision alone, which takes priority over
    ''' character length. Precision 10 alone gives Nombre(10), and CharLongitud 50 gives Nombre(50).
    ''' A type with none of these gives just its name, and no type gives an empty string.
    ''' </summary>
    Public ReadOnly Property TipoDatoDBCompleto As String
        Get
            Dim td As TipoDato = Me.TipoDato
            If td IsNot Nothing Then
                ' For example, with Precision 18 and Escala 2 this gives Nombre(18,2).
                ' Invariant formatting keeps culture digit separators out of the text.
                If td.TieneNumPrecision And td.TieneNumEscala Then
                    Return td.Nombre & "(" & Me.Precision.ToStringInvariant & "," & Me.Escala.ToStringInvariant & ")"
                ElseIf td.TieneNumPrecision Then
                    Return td.Nombre & "(" & Me.Precision.ToStringInvariant & ")"
                ElseIf td.TieneCharLongitud Then
                    Return td.Nombre & "(" & Me.CharLongitud.ToStringInvariant & ")"
                Else
                    Return td.Nombre
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Derived as the opposite of ES_INDICADOR, so reading it gives the opposite of EsIndicador.
    ''' </summary>
    Public Property EsDimension As Boolean
        Get
            Return Not CampoRow.ES_INDICADOR
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    Public Property EsIndicador As Boolean
        Get
            Return CampoRow.ES_INDICADOR
        End Get
        Set(ByVal value As Boolean)
            CampoRow.ES_INDICADOR = value
        End Set
    End Property
    ''' <summary>
    ''' Alias of EsId, so setting it also refreshes the icon.
    ''' </summary>
    Public Property EsPK As Boolean
        Get
            Return Me.EsId
        End Get
        Set(ByVal value As Boolean)
            Me.EsId = value
        End Set
    End Property
    ''' <summary>
    ''' Held only in memory on this object, not on the data row.
    ''' </summary>
    Public Property DataProfiling As DataTable
    ''' <summary>
    ''' Scans every relation in the catalog and stops at the first one that UtilizaCampo reports as
    ''' using this field.
    ''' </summary>
    Public Function SeUtilizaEnRelacion() As Boolean
        With Me.Catalogo.Relaciones
            For Each te As Relacion In .Elementos
                If te.UtilizaCampo(Me) Then
                    Return True
                End If
            Next
        End With
        Return False
    End Function
    ''' <summary>
    ''' When the table declares a primary key, the EsPK flag decides. Otherwise the field counts as
    ''' key-like if some relation has this table as Tabla2 and uses the field. This matches
    ''' ElementoDrop, which puts the drop target on the Tabla2 side.
    ''' </summary>
    Friend Function ParecePK() As Boolean
        If Tabla.TienePK Then
            Return Me.EsPK
        Else
            With Me.Catalogo.Relaciones
                For Each te As Relacion In .Elementos
                    If te.Tabla2 Is Tabla AndAlso te.UtilizaCampo(Me) Then
                        Return True
                    End If
                Next
            End With
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stored list of the column's values. Nothing means it has not been loaded yet, which
    ''' LovActualizado reports.
    ''' </summary>
    Private aLOV As ArrayList
    Public Function LovActualizado() As Boolean
        Return aLOV IsNot Nothing
    End Function
    ''' <summary>
    ''' Loads on the first call. If that query fails, aLOV stays Nothing and the caller gets
    ''' Nothing, because the returned message is not passed on here.
    ''' </summary>
    Public Function LOV() As ArrayList
        If Me.aLOV Is Nothing Then ActualizarLOV()
        Return Me.aLOV
    End Function
    ''' <summary>
    ''' Runs a SELECT of the qualified name over the table's FROM clause through the catalog. It
    ''' keeps the first column of each row in row order, including duplicates and nulls. On an
    ''' exception it returns a critical message with the exception text and leaves any earlier list
    ''' unchanged, because the list is replaced only after the query succeeds.
    ''' </summary>
    Public Function ActualizarLOV() As General.SydadexMensaje
        Dim mysql As String = General.StringUtils.Format("SELECT {0} FROM {1}", NombreCompleto(), Tabla.ClausulaFrom)
        Dim ds As DataTable
        Try
            ds = Tabla.Catalogo.ExecuteQuery(mysql)
        Catch ex As Exception
            Return General.SydadexMensaje.Critico(ex.Message)
        End Try
        aLOV = New ArrayList
        For Each row As DataRow In ds.Rows
            aLOV.Add(row(0))
        Next
        Return General.SydadexMensaje.Info("Se ha actualizado la lista de valores")
    End Function
End Class
End Namespace
