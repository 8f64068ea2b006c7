#Region "Imports"
Imports Sydadex.BI.Catalogos
Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports Sydadex.Framework.Reflection
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Repositorio
Imports System.IO
#End Region

Namespace Consultas

#Region "Filtro"

    ''' <summary>
    ''' Criterio de selección en cualquiera de los tipos de consulta
    ''' </summary>
    ''' <remarks></remarks>
    <AttMetaClase(TiposBase.FiltroConsulta, TiposBase.FiltrosConsultas)>
    Public NotInheritable Class FiltroConsulta
        Inherits ClaseBase
        Implements IFiltro

#Region "Publicos"

        ''' <summary>
        ''' Conjunto maestro de filtros base
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FiltrosConsultas() As FiltrosConsultas
            Return Ascendiente(TiposBase.FiltrosConsultas)
        End Function

        ''' <summary>
        ''' Si el filtro es de catalogo
        ''' Opcionalmente el filtrado de objetos base
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Property MiObjetoFiltrado As Objeto
            Get
                If Not FiltroConsultaRow.IsID_OBJETO_FILTRADONull Then
                    Return BuscarPrimo(CatalogoConsulta, FiltroConsultaRow.ID_OBJETO_FILTRADO, Repo.Ds.BI_OBJETOS)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Objeto)
                ' Nothing is stored as a null id, which the getter reads back as Nothing.
                If value Is Nothing Then
                    FiltroConsultaRow.SetID_OBJETO_FILTRADONull()
                Else
                    FiltroConsultaRow.ID_OBJETO_FILTRADO = value.Id
                End If
                ' The automatic name depends on the filtered object, so the name is refreshed
                ' after the id changes.
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Si el filtro es de consulta
        ''' Opcionalmente el filtrado de objetos base
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Property MiObjetoConsultaFiltrado As ObjetoConsulta
            Get
                If Not FiltroConsultaRow.IsID_OBJETO_CONSULTA_FILTRADONull Then
                    Return BuscarPrimo(FiltroConsultaRow.ID_OBJETO_CONSULTA_FILTRADO, Repo.Ds.BI_OBJETOS_CONSULTA)
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As ObjetoConsulta)
                If value Is Nothing Then
                    FiltroConsultaRow.SetID_OBJETO_CONSULTA_FILTRADONull()
                Else
                    FiltroConsultaRow.ID_OBJETO_CONSULTA_FILTRADO = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Si el padre es directamente un FiltroConsulta retorna el mismo
        ''' En todo otro caso retorna el Tipo del Padre
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function TipoPadre() As TiposBase
            ' Returns the parent's type in every case; this is FiltroConsulta when nested in a
            ' folder.
            Return Padre.Tipo
        End Function


        ''' <summary>
        ''' Devuelve el padre si es un filtro, Nothing en otro caso
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FiltroConsultaPadre() As FiltroConsulta

            ' Returns Nothing when the parent is the root collection, not a folder filter.
            If Padre.Tipo = TiposBase.FiltroConsulta Then
                Return Padre
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Iterador de subFiltros
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function SubFiltrosConsultas() As IEnumerable(Of FiltroConsulta)

            ' Direct children only, and a new list on each call. Callers that read it twice walk
            ' the children twice.
            Dim lista As New List(Of FiltroConsulta)

            For Each c As ClaseBase In Hijos()
                If c.Tipo = TiposBase.FiltroConsulta Then lista.Add(c)
            Next

            Return lista
        End Function

        ' Acceso directo a la fila de datos en epecífica
        Friend Function FiltroConsultaRow() As dsBingo.BI_FILTROS_CONSULTASRow
            Return DataRow
        End Function

        ''' <summary>
        ''' Interpretación del tipo de unionde filtros leido de la base de datos
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TipoUnion As TiposUnionFiltros
            Get
                Dim t As Type = GetType(TiposUnionFiltros)
                ' Only exact enum member names are accepted here, so a numeric text such as "1" or
                ' an unknown name reads as AND instead of throwing. Renaming a member of
                ' TiposUnionFiltros makes rows stored under the old name read back as AND.
                If [Enum].GetNames(t).Contains(FiltroConsultaRow.TIPO_UNION) Then
                    Return CType([Enum].Parse(t, FiltroConsultaRow.TIPO_UNION), TiposUnionFiltros)
                Else
                    Return TiposUnionFiltros.AND
                End If
            End Get
            Set(ByVal value As TiposUnionFiltros)
                ' Stored as the member name, which is the only form the getter accepts back.
                FiltroConsultaRow.TIPO_UNION = value.ToString
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Nombre del filtro determinado en automático
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Autonombre As Boolean
            Get
                Return FiltroConsultaRow.AUTONOMBRE
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.AUTONOMBRE = value
            End Set
        End Property

        ''' <summary>
        ''' Interpretación del tipo de operador leido de la base de datos
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TipoOperador As TiposOperador
            Get
                Dim t As Type = GetType(TiposOperador)
                ' Same rule as TipoUnion: only exact member names are parsed. A numeric, unknown
                ' or renamed value reads as Igual, so the filter silently becomes an equality
                ' test.
                If [Enum].GetNames(t).Contains(FiltroConsultaRow.TIPO_OPERADOR) Then
                    Return CType([Enum].Parse(t, FiltroConsultaRow.TIPO_OPERADOR), TiposOperador)
                Else
                    Return TiposOperador.Igual
                End If
            End Get
            Set(ByVal value As TiposOperador)
                FiltroConsultaRow.TIPO_OPERADOR = value.ToString
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Condición basada en textos
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Property MiOperandoChar As String
            Get
                Return FiltroConsultaRow.OPERANDO_CHAR
            End Get
            Set(ByVal value As String)
                FiltroConsultaRow.OPERANDO_CHAR = value
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Indica que un filtro debe ser arrastrado cuando se cambia de dimensión
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Property MiArrastrarFiltro As Boolean
            Get
                Return FiltroConsultaRow.ARRASTRAR_FILTRO
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.ARRASTRAR_FILTRO = value
            End Set
        End Property

        Public Property FiltroExploracion As Boolean
            Get
                Return FiltroConsultaRow.FILTRO_EXPLORACION
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.FILTRO_EXPLORACION = value
            End Set
        End Property

        Public Property FiltroParametro As Boolean
            Get
                Return FiltroConsultaRow.FILTRO_PARAMETRO
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.FILTRO_PARAMETRO = value
            End Set
        End Property

        Public Property NombreParametro As String
            Get
                Return FiltroConsultaRow.NOMBRE_PARAMETRO
            End Get
            Set(ByVal value As String)
                FiltroConsultaRow.NOMBRE_PARAMETRO = value
            End Set
        End Property

        ''' <summary>
        ''' Indica si el filtro es activo o no
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Activo As Boolean
            Get
                Return FiltroConsultaRow.ACTIVO
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.ACTIVO = value
            End Set
        End Property


        ''' <summary>
        ''' Indica si se deben o no mostrar los valores en el popup de datos
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MostrarLov As Boolean
            Get
                Return FiltroConsultaRow.MOSTRAR_LOV
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.MOSTRAR_LOV = value
            End Set
        End Property

        ''' <summary>
        ''' Indica si el filtro actúa como una carpeta
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Property MiEsCarpeta As Boolean
            Get
                Return FiltroConsultaRow.ES_CARPETA
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.ES_CARPETA = value
            End Set
        End Property

        ''' <summary>
        ''' Si hay filtros que se generan de forma automática
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EsFiltroAdHoc As Boolean
            Get
                Return FiltroConsultaRow.ES_FILTRO_AD_HOC
            End Get
            Set(ByVal value As Boolean)
                FiltroConsultaRow.ES_FILTRO_AD_HOC = value
            End Set
        End Property

#End Region

#Region "Overloads"

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New FiltroConsulta(Me, dr)
        End Function

        Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
            ' Folders use the base icon, leaves the filter icon.
            If Not EsCarpeta Then
                Return IcoFiltro16()
            Else
                Return MyBase.IconoPredeterminado()
            End If
        End Function

#End Region

#Region "Estaticos"


        Public Shared Function IcoFiltro16() As System.Drawing.Bitmap

            ' Built on first use and shared by every filter.
            If _IcoFiltro16 Is Nothing Then
                Dim BASE64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAG5JREFUOE/VklEKACEIRP3w4B3NmxmzMItEZdjPbiAFOa8ZSeQzS1W9NXlqd8bd1DRF46W7OMrMXvgyNSBoRgOF3OksHRkhEXAsJj1CYH2Ze2cnDjS1PWsAADFKrwPIGGXAtYPrGfDjAFQa4n9EHQv0cU2ukP0/AAAAAElFTkSuQmCCAAAAAAAAAAAAAAAAAAAAAA=="

                Using ms As New System.IO.MemoryStream(System.Convert.FromBase64String(BASE64))
                    ' The decoded image is copied into a new Bitmap so the memory stream can be
                    ' closed. An image read by Image.FromStream needs its stream kept open.
                    _IcoFiltro16 = New Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            End If

            Return _IcoFiltro16
        End Function 'IcoFiltro16

        Private Shared _IcoFiltro16 As Bitmap

        Public Shared Function IcoFiltroAzul16() As System.Drawing.Bitmap

            If _IcoFiltroAzul16 Is Nothing Then
                Dim BASE64 As String = "Qk02BQAAAAAAADYEAAAoAAAAEAAAABAAAAABAAgAAAAAAAAAAAAAAAAAAAAAAAABAAAAAQAAAAAA/wAAgP8AgAD/AICA/4AAAP+AAID/gIAA/8DAwP/A3MD/8Mqm/wAgQP8AIGD/ACCA/wAgoP8AIMD/ACDg/wBAAP8AQCD/AEBA/wBAYP8AQID/AECg/wBAwP8AQOD/AGAA/wBgIP8AYED/AGBg/wBggP8AYKD/AGDA/wBg4P8AgAD/AIAg/wCAQP8AgGD/AICA/wCAoP8AgMD/AIDg/wCgAP8AoCD/AKBA/wCgYP8AoID/AKCg/wCgwP8AoOD/AMAA/wDAIP8AwED/AMBg/wDAgP8AwKD/AMDA/wDA4P8A4AD/AOAg/wDgQP8A4GD/AOCA/wDgoP8A4MD/AODg/0AAAP9AACD/QABA/0AAYP9AAID/QACg/0AAwP9AAOD/QCAA/0AgIP9AIED/QCBg/0AggP9AIKD/QCDA/0Ag4P9AQAD/QEAg/0BAQP9AQGD/QECA/0BAoP9AQMD/QEDg/0BgAP9AYCD/QGBA/0BgYP9AYID/QGCg/0BgwP9AYOD/QIAA/0CAIP9AgED/QIBg/0CAgP9AgKD/QIDA/0CA4P9AoAD/QKAg/0CgQP9AoGD/QKCA/0CgoP9AoMD/QKDg/0DAAP9AwCD/QMBA/0DAYP9AwID/QMCg/0DAwP9AwOD/QOAA/0DgIP9A4ED/QOBg/0DggP9A4KD/QODA/0Dg4P+AAAD/gAAg/4AAQP+AAGD/gACA/4AAoP+AAMD/gADg/4AgAP+AICD/gCBA/4AgYP+AIID/gCCg/4AgwP+AIOD/gEAA/4BAIP+AQED/gEBg/4BAgP+AQKD/gEDA/4BA4P+AYAD/gGAg/4BgQP+AYGD/gGCA/4BgoP+AYMD/gGDg/4CAAP+AgCD/gIBA/4CAYP+AgID/gICg/4CAwP+AgOD/gKAA/4CgIP+AoED/gKBg/4CggP+AoKD/gKDA/4Cg4P+AwAD/gMAg/4DAQP+AwGD/gMCA/4DAoP+AwMD/gMDg/4DgAP+A4CD/gOBA/4DgYP+A4ID/gOCg/4DgwP+A4OD/wAAA/8AAIP/AAED/wABg/8AAgP/AAKD/wADA/8AA4P/AIAD/wCAg/8AgQP/AIGD/wCCA/8AgoP/AIMD/wCDg/8BAAP/AQCD/wEBA/8BAYP/AQID/wECg/8BAwP/AQOD/wGAA/8BgIP/AYED/wGBg/8BggP/AYKD/wGDA/8Bg4P/AgAD/wIAg/8CAQP/AgGD/wICA/8CAoP/AgMD/wIDg/8CgAP/AoCD/wKBA/8CgYP/AoID/wKCg/8CgwP/AoOD/wMAA/8DAIP/AwED/wMBg/8DAgP/AwKD/8Pv//6SgoP+AgID/AAD//wD/AP8A/////wAA//8A/////wD//////////////////////////////////////////////////////////////////////////////wAAAP////////////////8A6AD/////////////////AOgA/////////////////wDoAP////////////////8A6AD/////////////////AOgA////////////////AOjo6AD/////////////AOjo6OjoAP//////////AOjo6Ojo6OgA////////AOjo6Ojo6Ojo6AD//////wAAAAAAAAAAAAAA//////////////////////////////////////////////8AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA="

                Using ms As New System.IO.MemoryStream(System.Convert.FromBase64String(BASE64))
                    _IcoFiltroAzul16 = New Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            End If

            Return _IcoFiltroAzul16
        End Function 'IcoFiltroAzul16

        Private Shared _IcoFiltroAzul16 As Bitmap

#End Region

        Sub New(ByVal padre As ClaseBase, ByVal dr As System.Data.DataRow)
            MyBase.New(padre, dr)
            ' Only folders get a child table, and it is defined before LeeHijos runs. Leaves have
            ' none.
            If EsCarpeta Then DefineHijos(Repo.Ds.BI_FILTROS_CONSULTAS)
            LeeHijos()
        End Sub
        ''' <summary>
        ''' Crea un filtro dentro de este, dado que este es una carpeta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function NuevoFiltro() As FiltroConsulta Implements IFiltro.NuevoFiltro
            Return FiltrosConsultas.NuevoFiltroConsulta(Me)
        End Function

        ''' <summary>
        ''' Crea un filtro de unión dado que este es una carpeta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function NuevaUnion(ByVal Tipo As Nullable(Of TiposUnionFiltros)) As FiltroConsulta Implements IFiltro.NuevaUnion
            ' A Nothing type is passed through as given.
            Return FiltrosConsultas.NuevoFiltroConsulta(Tipo, Me)
        End Function

        Public Overrides Function IconoElemento() As System.Drawing.Bitmap

            ' A filter is catalog-based only if all its leaves use catalog objects, and
            ' column-based only if all use query columns. A mix, or an empty folder with no
            ' leaves, gets the error icon.
            If EsDeCatalogo() Then Return IcoFiltro16() Else If EsDeColumna() Then Return IcoFiltroAzul16() Else Return Repo.IcoError16

        End Function

#Region "Operandos"


        ''' <summary>
        ''' Representacion de caracteres de los filtros
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>Grandes dificultades en el uso de saltos de línea !!!</remarks>
        Public Property Texto As String
            Get
                Return MiOperandoChar
            End Get
            Set(ByVal value As String)
                ' Nothing is rejected; pass an empty string to clear the operand.
                If value Is Nothing Then Throw New SydadexArgumentoNulo("value")
                ' Text longer than the column's MaxLength is cut without notice, so trailing
                ' values of a long list are lost. With MaxLength 10, a 14-character text keeps its
                ' first 10 characters.
                Dim MaxLength As Integer = Repo.Ds.BI_FILTROS_CONSULTAS.OPERANDO_CHARColumn.MaxLength
                If value.Length > MaxLength Then
                    ' cortamos la cadena
                    MiOperandoChar = value.Substring(0, MaxLength)
                Else
                    MiOperandoChar = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Introducción del texto o las fechas en formato de lista
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub SetOperando(ByVal value As IEnumerable(Of Object))
            ' Replaces all values. The text is rebuilt through SeleccionFiltro so it keeps that
            ' class's code format.
            Dim sf As New SeleccionFiltro(Me)
            sf.Lista.Clear()
            sf.Lista.AddRange(value)
            Texto = sf.CadenaCodigos
        End Sub

        ''' <summary>
        ''' Asignación directa del operando
        ''' </summary>
        ''' <param name="o"></param>
        ''' <remarks></remarks>
        Public Sub SetOperando(ByVal o As Object)
            Dim sf As New SeleccionFiltro(Me)
            sf.Lista.Clear()
            sf.Lista.Add(o)
            Texto = sf.CadenaCodigos
        End Sub

        ''' <summary>
        ''' Devuele la lista de valores que es necesario procesar en el filtro en forma de collección de cadenas
        ''' Si el operador necesita los parametros entre dobles comillas simples, serán dobles la primera y última
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ListaValores() As IEnumerable(Of String)
            Dim lista As New List(Of String)
            Dim sf = New SeleccionFiltro(Me)
            ' Only En and NoEn use every stored value. Entre takes exactly the first two, and
            ' every other operator only the first, so extra stored values are ignored.
            Select Case TipoOperador
                Case TiposOperador.En, TiposOperador.NoEn
                    lista.AddRange(sf.ListaCodigos)
                Case TiposOperador.Entre
                    lista.Add(sf.PrimerCodigo)
                    lista.Add(sf.SegundoCodigo)
                Case Else
                    lista.Add(sf.PrimerCodigo)
            End Select
            Return lista
        End Function

        ''' <summary>
        ''' Nombre para printar filtros
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function NombreFiltroColumns() As String

            ' Count is zero only for En or NoEn with an empty list, since the other operators
            ' always add at least one entry. In that case a filter-object origin supplies the
            ' name.
            If ListaValores.Count = 1 Then

                Return ListaValores.First

            ElseIf ListaValores.Count > 1 Then

                Return "(*)"

            ElseIf ObjetoFiltradoEsFiltro() Then

                Return ObjetoFiltrado.NombreCorto

            Else

                Return ""

            End If

        End Function

#End Region

#Region "Catalogo"

        ''' <summary>
        ''' Indica si el filtro acepta al hijo propuesto
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Overloads Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                ' Only folders accept children, and only filters from the same catalog. Every
                ' other case leaves the Get without a value, which is False.
                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")
                If EsCarpeta Then
                    If h.Tipo = TiposBase.FiltroConsulta Then
                        Return CType(h, FiltroConsulta).FiltrosConsultas.Catalogo Is FiltrosConsultas.Catalogo
                    End If
                End If
            End Get
        End Property


        Public Overrides ReadOnly Property AdmiteElDrop(ByVal h As ClaseBase) As Boolean
            Get

                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")

                ' Starts from the base rule; the cases below replace it.
                Dim res = MyBase.AdmiteElDrop(h)

                ' Los drags para los filtros se dan solo desde el catálogo directamente al conjunto de filtros
                ' ya que si se dan sobre carpetas de objetos se pueden generar situaciones conflictivas no controlables
                ' con el rbol de objetos.

                If h.Tipo = TiposBase.Objeto Then

                    Dim nO As Objeto = h
                    If Not nO.EsCarpeta Then

                        ' A non-folder object is accepted only from this collection's catalog.
                        ' Folder objects keep the base result.
                        res = nO.Catalogo Is FiltrosConsultas.Catalogo

                    End If

                ElseIf h.Tipo = TiposBase.Campo Then

                    ' ElementoDrop creates filters from objects only, so a field is not accepted.
                    res = False

                End If

                Return res

            End Get
        End Property

        Public Overrides Sub ElementoDrop(ByVal o As ClaseBase)
            If o Is Nothing Then Throw New SydadexArgumentoNulo()

            ' Si se arrastra un objeto (carpeta o no) al mismo nivel de exploración se crea un filtro dentro
            ' del conjunto de filtros, si se arrastra dentro de un filtro carpeta se sumerge


            If o.Tipo = TiposBase.Objeto Then
                Dim no As Objeto = o
                ' Only non-folder objects are handled; folder objects and any other dropped item
                ' create nothing.
                If Not no.EsCarpeta Then
                    If Me.EsCarpeta Then
                        ' Sumergimos en esta carpeta
                        FiltrosConsultas.CreaNuevoFiltroConsulta(no, Me)
                    Else
                        ' Dropping onto a leaf adds the new filter beside it, under the same
                        ' parent.
                        FiltrosConsultas.CreaNuevoFiltroConsulta(no, Padre)
                    End If
                End If
            End If

        End Sub


        ''' <summary>
        ''' indica si el filtro actúa como carpeta de otros filtros
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property EsCarpeta As Boolean
            Get
                Return MiEsCarpeta
            End Get
        End Property

#End Region

#Region "Aplicado"

        ''' <summary>
        ''' Obtención del objeto de origen del filtro 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property OrigenFiltrado As ClaseBase
            Get

                ' A query column takes precedence over a catalog object. The setter keeps at most
                ' one of the two assigned.
                If ObjetoConsultaFiltrado IsNot Nothing Then
                    Return ObjetoConsultaFiltrado

                Else

                    Return ObjetoFiltrado

                End If
            End Get
            Set(ByVal value As ClaseBase)
                If value Is Nothing Then
                    ObjetoConsultaFiltrado = Nothing
                    ObjetoFiltrado = Nothing
                Else

                    ' The other reference is cleared before the new one is set, so the getter
                    ' never sees both. Any value that is not an ObjetoConsulta is converted to
                    ' Objeto.
                    If TypeOf value Is ObjetoConsulta Then

                        ObjetoFiltrado = Nothing
                        ObjetoConsultaFiltrado = value

                    Else

                        ObjetoConsultaFiltrado = Nothing
                        ObjetoFiltrado = value

                    End If

                End If

            End Set
        End Property


#End Region

        ''' <summary>
        ''' Obtiene el conjunto de filtros hoja, es decir los filtros que actúan como carpeta son ignorados
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FiltrosHoja() As IEnumerable(Of FiltroConsulta)

            ' A leaf returns itself. A folder returns every non-folder descendant at any depth,
            ' and an empty folder returns an empty list. A new list is built on each call.
            Return If(EsCarpeta, DescendientesTipo(TiposBase.FiltroConsulta).Select(Function(f) CType(f, FiltroConsulta)).Where(Function(f) Not f.EsCarpeta).ToList, {Me})
        End Function

        ''' <summary>
        ''' Indica si el filtro es basado en el catalogo puro y duro
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function EsDeCatalogo() As Boolean

            ' Ninguno de ellos debe ser de consulta !!!

            Return (FiltrosHoja.Count(Function(f) f.ObjetoConsultaFiltrado IsNot Nothing) = 0) And (FiltrosHoja.Count(Function(f) f.ObjetoConsultaFiltrado Is Nothing) > 0)

        End Function

        ''' <summary>
        ''' Indica si el filtro se basa en columnas de la consulta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function EsDeColumna() As Boolean

            ' Ningun filtro perteneciente a los descendintes debe estar basado en el catálogo
            Return (FiltrosHoja.Count(Function(f) f.ObjetoConsultaFiltrado IsNot Nothing) > 0) And (FiltrosHoja.Count(Function(f) f.ObjetoConsultaFiltrado Is Nothing) = 0)

        End Function

        ''' <summary>
        ''' Objeto de consulta filtrado desde debe cumplir la expresion del filtro para poder entrar en el mismo
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ObjetoConsultaFiltrado As ObjetoConsulta
            Get
                Return MiObjetoConsultaFiltrado
            End Get
            Set(ByVal value As ObjetoConsulta)
                ' The private setter does not refresh the name, so the refresh is done here.
                MiObjetoConsultaFiltrado = value
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Objeto filtrado por los valores de este filtro
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ObjetoFiltrado As Objeto
            Get
                Return MiObjetoFiltrado
            End Get
            Set(ByVal value As Objeto)
                MiObjetoFiltrado = value
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Catalogo de la consulta 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function CatalogoConsulta() As Catalogo
            ' All catalog lookups for this filter go through the owning collection's catalog.
            Return FiltrosConsultas.Catalogo
        End Function

        ''' <summary>
        ''' Agrega el valor o lo crea si es necesario
        ''' </summary>
        ''' <param name="o"></param>
        ''' <remarks></remarks>
        Public Sub AgregregaValorFiltrado(ByVal o As Object)
            ' Existing values are not added twice, and Texto is rewritten only when the list
            ' changes.
            Dim f As New SeleccionFiltro(Me)
            If Not f.Lista.Contains(o) Then
                f.Lista.Add(o)
                Texto = f.CadenaCodigos
            End If
        End Sub

        ''' <summary>
        ''' Suprime un objeto de la lista de valores
        ''' </summary>
        ''' <param name="o"></param>
        ''' <remarks></remarks>
        Public Sub SuprimeValorFiltrado(ByVal o As Object)
            Dim f As New SeleccionFiltro(Me)
            ' Texto is rewritten only when the value was present.
            If f.Lista.Contains(o) Then
                f.Lista.Remove(o)
                Texto = f.CadenaCodigos
            End If
        End Sub

        ''' <summary>
        ''' Cape para la generación de la cláusula Where para los filtros carpeta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ClausulaWhereCarpeta() As String
            ' An empty folder contributes nothing, not "()".
            If SubFiltrosConsultas.Count = 0 Then Return String.Empty
            Dim lista = SubFiltrosConsultas.Select(Function(f) f.ClausulaWhere).ToList()
            If TipoUnion = TiposUnionFiltros.AND Then Return Format("({0})", Cadena.ConcatenarLineasAND(lista)) Else Return Format("({0})", Cadena.ConcatenarLineasOR(lista))
        End Function

        ''' <summary>
        ''' Devuelve el formato adecuado para la conformación de la cláusula
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function FormatoClausula() As String

            Dim tmp = ListaValores()

            ' Placeholders are filled in this order: {0} the column expression, {1} all values as
            ' one list, {2} the first value, {3} the second. Entre is the only pattern using {2}
            ' and {3}. With column X and {1} = 1,2, En gives "X IN (1,2)".
            Select Case TipoOperador
                Case TiposOperador.Igual
                    ' A comparison against NULL is never true in SQL, so a Nothing value turns the
                    ' test into IS NULL or IS NOT NULL. For the ordering operators a Nothing value
                    ' likewise yields IS NULL.
                    If ContieneNothing() Then Return "{0} IS NULL" Else Return "{0}={1}"
                Case TiposOperador.Distinto
                    If ContieneNothing() Then Return "{0} IS NOT NULL" Else Return "{0}<>{1}"
                Case TiposOperador.En
                    ' IN never matches NULL, so when the value list holds Nothing the null rows
                    ' are added with a separate OR test.
                    If ContieneNothing() Then Return "({0} IN ({1}) OR {0} IS NULL)" Else Return "{0} IN ({1})"
                Case TiposOperador.NoEn
                    ' Rows whose column is null are excluded explicitly, alongside the NOT IN
                    ' test.
                    If ContieneNothing() Then Return "({0} NOT IN ({1}) AND {0} IS NOT NULL)" Else Return "{0} NOT IN ({1})"
                Case TiposOperador.MayorQue
                    If ContieneNothing() Then Return "{0} IS NULL" Else Return "{0}>{1}"
                Case TiposOperador.MenorQue
                    If ContieneNothing() Then Return "{0} IS NULL" Else Return "{0}<{1}"
                Case TiposOperador.MayorOIgualQue
                    If ContieneNothing() Then Return "{0} IS NULL" Else Return "{0}>={1}"
                Case TiposOperador.MenorOIgualQue
                    If ContieneNothing() Then Return "{0} IS NULL" Else Return "{0}<={1}"
                Case TiposOperador.Entre
                    Return "{0} BETWEEN {2} AND {3}"
                Case TiposOperador.Nulo
                    Return "{0} IS NULL"
                Case TiposOperador.NoNulo
                    Return "{0} IS NOT NULL"
                Case TiposOperador.Como
                    Return "{0} LIKE {1}"
                Case TiposOperador.NoComo
                    Return "{0} NOT LIKE {1}"
                Case TiposOperador.Expresion
                    ' The stored text is used as the whole condition, with no column reference.
                    Return "{1}"

                Case Else
                    ' An operator with no pattern yields an empty format, so the clause comes out
                    ' empty.
                    Return ""
            End Select
        End Function

        ''' <summary>
        ''' Devuele la cláusula pero de la ocndición en cuestión
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ClausulaWhere() As String

            If Me.EsCarpeta Then Return ClausulaWhereCarpeta()

            ' Si el filtro es null no aporta nada
            If ObjetoFiltrado Is Nothing Then Return String.Empty

            If ObjetoFiltradoEsFiltro() Then

                ' The referenced filter object supplies its own WHERE text, which is inlined here.
                Return ObjetoFiltrado.ClausulaWhere()

            Else

                ' devuelve algo parecido a: (IN [id_entidad],({01,200,301})) OR ([id_entidad] IS NULL)
                Dim sf = FormatoClausula()

                '' Devuelve (01,200,301) dependiendo que tipo de datos sean
                Dim lval01 = FiltrosConsultas.Catalogo.ExpresionesSQL(ListaValores(), TipoDatoOrigen())

                Dim val0 = ""
                Dim val1 = ""

                ' Missing values stay as empty strings. Entre needs two list entries for {3} to be
                ' filled.
                If ListaValores.Count > 0 Then val0 = FiltrosConsultas.Catalogo.ExpresionSQL(ListaValores(0), TipoDatoOrigen())
                If ListaValores.Count > 1 Then val1 = FiltrosConsultas.Catalogo.ExpresionSQL(ListaValores(1), TipoDatoOrigen())

                Return Format(sf, ObjetoFiltrado.ClausulaSelect, lval01, val0, val1)

            End If


        End Function

        ''' <summary>
        ''' Cuvla de clausula where de las carpetas BIQL
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ClausulaBiqlCarpeta() As String
            ' Empty subclauses are dropped before joining, so a subfilter without an origin leaves
            ' no dangling AND/OR. An empty folder yields an empty string, not "()".
            If SubFiltrosConsultas.Count = 0 Then Return String.Empty Else Return Format("({0})", String.Join(If(TipoUnion = TiposUnionFiltros.AND, " AND ", " OR "), SubFiltrosConsultas().Select(Function(f) New With {.f = f, .s = f.ClausulaBiql()}).Where(Function(a) Not String.IsNullOrEmpty(a.s)).Select(Function(a) a.s).ToList()))
        End Function

        ''' <summary>
        ''' Devuele la cláusula where de la condición en cuestión, en este caso para valers fnales y con los Lov y el curr ya cambiados
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ClausulaBiql() As String

            If EsCarpeta Then Return ClausulaBiqlCarpeta()

            ' This test uses OrigenFiltrado, so column-based filters produce BIQL. ClausulaWhere
            ' instead requires ObjetoFiltrado, so the same filter yields empty SQL WHERE text.
            If OrigenFiltrado Is Nothing Then Return String.Empty

            If ObjetoFiltradoEsFiltro() Then

                ' A nested filter is referenced by identifier, not expanded, unlike ClausulaWhere,
                ' which inlines its clause.
                Return ObjetoFiltrado.IdentificadorEncorchetado

            Else

                ' devuelve algo parecido a: (IN [id_entidad],({01,200,301})) OR ([id_entidad] IS NULL)
                Dim sf = FormatoClausula()

                '' Devuelve (01,200,301) dependiendo que tipo de datos sean
                Dim lval01 = FiltrosConsultas.Catalogo.ExpresionesSQL(ListaValores(), TipoDatoOrigen())

                Dim val0 = ""
                Dim val1 = ""

                If ListaValores.Count > 0 Then val0 = FiltrosConsultas.Catalogo.ExpresionSQL(ListaValores(0), TipoDatoOrigen())
                If ListaValores.Count > 1 Then val1 = FiltrosConsultas.Catalogo.ExpresionSQL(ListaValores(1), TipoDatoOrigen())

                ' A catalog object is referenced by its bracketed identifier, a query column by
                ' its alias.
                If ObjetoFiltrado IsNot Nothing Then
                    Return Format(sf, ObjetoFiltrado.IdentificadorEncorchetado, lval01, val0, val1)
                Else
                    Return Format(sf, ObjetoConsultaFiltrado.CampoAlias, lval01, val0, val1)
                End If

            End If

        End Function

        ''' <summary>
        ''' Devuelve el tipo de dato del origen filtrado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function TipoDatoOrigen() As TiposDatoBNG

            ' With no origin, values are treated as character data.
            If OrigenFiltrado Is Nothing Then Return TiposDatoBNG.Caracter


            If ObjetoFiltrado IsNot Nothing Then Return ObjetoFiltrado.TipoDato

            Return ObjetoConsultaFiltrado.TipoDato

        End Function

        ''' <summary>
        ''' Si la lista de valores contiene un Nothing
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ContieneNothing() As Boolean
            ' A Nothing entry stands for a null value and switches the format patterns to IS NULL
            ' tests.
            Dim tmp = False
            For Each s As String In ListaValores()
                If s Is Nothing Then tmp = True
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Obtiene una representación humana de la lista de valores del filtro
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CadenaHumana() As String

            With New SeleccionFiltro(Me)

                Return .CadenaHumana

            End With
        End Function

        ''' <summary>
        ''' Retorna un nombre automático de filtro
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CalcularAutoNombre(ByVal origen As ClaseBase, ByVal operador As TiposOperador) As String

            ' A filter with no origin gets a fixed name instead of failing.
            If origen Is Nothing Then

                Return "Filtro no definido"

            End If

            Dim tmp As String = Format("[{0}]", origen.Nombre)

            ' Si el elemento a filtrar es un filtro concatenamos su nombre solo 

            If Not ObjetoFiltradoEsFiltro() Then

                ' A filter-object origin is named by its bracketed name alone. Any other origin
                ' adds the operator text and the values in braces.
                Dim enumItem As New EnumItem(operador)

                tmp = tmp & " " & enumItem.ToString & " " & "{" & CadenaHumana() & "}"

            End If

            ' Computed names are cut to 100 characters. A 130-character result keeps its first
            ' 100.
            If tmp.Length > 100 Then

                tmp = tmp.Substring(0, 100)

            End If

            Return tmp

        End Function

        ''' <summary>
        ''' Si el objeto filtrado es un filtro
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Friend Function ObjetoFiltradoEsFiltro() As Boolean
            Return ObjetoFiltrado IsNot Nothing AndAlso ObjetoFiltrado.EsFiltro
        End Function

        ''' <summary>
        ''' Asignacion del nombre de filtro con la asignación del autonombre
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Property Nombre() As String
            Get
                ' With Autonombre set, a folder is named "Y" or "O" from its union type and a leaf
                ' from its origin and operator. The stored name is then ignored.
                Return If(Autonombre, If(EsCarpeta, If(TipoUnion = TiposUnionFiltros.AND, "Y", "O"), CalcularAutoNombre(OrigenFiltrado, TipoOperador)), MyBase.Nombre)

            End Get

            Set(ByVal value As String)
                If value Is Nothing Then
                    Throw New SydadexArgumentoNulo("value")
                End If
                ' Stored names are cut to 50 characters, while computed names may reach 100.
                If value.Length > 50 Then
                    value = value.Substring(0, 50)
                End If
                MyBase.Nombre = value

            End Set
        End Property

        ''' <summary>
        ''' Nombre completo de la carpeta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function NombreCompleto() As String

            If Not EsCarpeta Then

                Return Nombre

            Else

                Dim tmp As New System.Text.StringBuilder
                tmp.AppendLine(Nombre)
                ' Every child is cast to FiltroConsulta. Each nesting level is indented once more,
                ' and the trailing line break is removed.
                For Each f As FiltroConsulta In Hijos()
                    tmp.AppendLine(Tabular(f.NombreCompleto))
                Next
                Return SinSaltoFinal(tmp.ToString)

            End If

        End Function

        Public Property UndoObjetoConsulta As ObjetoConsulta

        ''' <summary>
        ''' Indica si un filtro debe ser arrastrado al cambiar de dimensión
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ArrastrarFiltro As Boolean
            Get
                ' The stored flag is ANDed with the current dimension check on both read and
                ' write. A filter whose origin stops being a dimension therefore reports False,
                ' even if True was stored earlier.
                Return MiArrastrarFiltro And EsFiltroDeDimension()
            End Get
            Set(ByVal value As Boolean)
                MiArrastrarFiltro = value And EsFiltroDeDimension()
            End Set
        End Property

        ''' <summary>
        ''' Indica si el filtro es de una dimensión concreta
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function EsFiltroDeDimension() As Boolean

            ' Every subfilter must qualify. An empty folder has none, so it counts as a dimension
            ' filter.
            If EsCarpeta Then

                For Each sf In SubFiltrosConsultas()

                    If Not sf.EsFiltroDeDimension() Then Return False

                Next

                Return True

            ElseIf ObjetoFiltrado IsNot Nothing Then

                ' A leaf qualifies when its catalog object is a dimension or is itself a filter. A
                ' leaf based only on a query column has no ObjetoFiltrado and returns False.
                Return ObjetoFiltrado.EsDimension Or ObjetoFiltradoEsFiltro()

            Else

                Return False

            End If


        End Function

        Private Sub FiltroConsulta_ElementoMovido(ByVal sender As Object, ByVal e As Sydadex.BI.Core.SydadexEmptyEventArgs) Handles Me.ElementoMovido

            ' Moving a filter changes which leaves a folder holds, and so which icon it shows.
            ' Icons of the whole collection are therefore recomputed.
            FiltrosConsultas.ActualizarIconos()

        End Sub

        Public Overrides Function Relacionados() As IEnumerable(Of ClaseBase)
            ' Only a catalog object is reported; a column-based filter returns an empty list.
            If ObjetoFiltrado IsNot Nothing Then
                Return {ObjetoFiltrado}
            Else
                Return {}
            End If
        End Function

    End Class

#End Region


End Namespace
