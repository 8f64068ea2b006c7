' Wraps rows of the typed dataset dsBingo as a tree of ClaseBase objects: Aplicaciones holds the
' Aplicacion rows of a Repo, AccionesPanel holds the AccionPanel rows of a Panel, and each
' AccionPanel owns ParametroAccionPanel rows. Every creation method builds a row with
' TablaHijosNewRow, fills its key from Repo.NuevoId and its parent ids, adds it to the child table
' and then wraps it. References to other elements are kept as id columns and resolved through
' BuscarPrimo within a chosen scope. Assigning an action to an AccionPanel resyncs its parameter
' children with that action's parameters.
Imports SydadexNexus
Imports Sydadex.BI.My
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Graficas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Tablas
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Periodos
Imports Sydadex.BI.Core
Imports Sydadex.Framework.DataSetUtils
Imports System.Xml.Serialization
Imports Sydadex.BI.Generico
Imports Sydadex.BI.Expresiones
Imports System.Data.Common
Imports Sydadex.BI.Painter
Imports Sydadex.BI.Utils
Imports System.Runtime.CompilerServices
Imports System.Runtime
Imports Sydadex.BI.ModelSQL
Imports Sydadex.BI.Diccionario

Namespace Aplicaciones


    ''' <summary>
    ''' Acciones de un panel
    ''' </summary>
    <AttMetaClase(TiposBase.AccionesPanel, TiposBase.Panel)>
    Public NotInheritable Class AccionesPanel
        Inherits ClaseBase
        Implements IEnumerable(Of AccionPanel)


#Region "Clases hijos"

        ''' <summary>
        ''' Besides the panel id, the new row takes the panel's catalog id; that catalog is later
        ''' the scope in which AccionPanel resolves its ID_ACCION.
        ''' </summary>
        Public Function NuevaAccion() As AccionPanel
            Dim dr As dsBingo.BI_ACCIONES_PANELRow = TablaHijosNewRow()

            dr.ID_PANEL = Panel.Id()
            dr.ID_ACCION_PANEL = Repo.NuevoId
            dr.ID_CATALOGO = Panel.Catalogo.Id

            TablaHijosRows.Add(dr)

            Return New AccionPanel(Me, dr)
        End Function

#End Region


#Region "Inicialización"

        Public Sub New(padre As Panel)
            MyBase.New(padre, Nothing)
            Nombre = "Acciones panel"

            ' Binds the children to the BI_ACCIONES_PANEL table; NewClaseHija wraps each of its
            ' rows as an AccionPanel.
            DefineHijos(Repo.Ds.BI_ACCIONES_PANEL)
        End Sub
#End Region


#Region "Padres"

        Public Function Panel() As Panel
            ' The constructor only accepts a Panel as parent, so the parent returned here is that
            ' Panel.
            Return padre()
        End Function

#End Region

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New AccionPanel(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a new list, so the enumeration runs over a fixed snapshot with
        ''' each element typed as AccionPanel.
        ''' </summary>
        Public Shadows Function GetEnumerator() As IEnumerator(Of AccionPanel) Implements IEnumerable(Of AccionPanel).GetEnumerator
            Dim tmp = New List(Of AccionPanel)

            For Each o In Hijos()
                tmp.Add(o)
            Next

            Return tmp.GetEnumerator
        End Function
        ''' <summary>
        ''' The non-generic enumerator goes straight to Hijos without copying.
        ''' </summary>
        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Hijos().GetEnumerator
        End Function

    End Class

    ''' <summary>
    ''' Acción a ejecutar por un panel
    ''' </summary>
    <AttMetaClase(TiposBase.AccionPanel, TiposBase.AccionesPanel)>
    Public NotInheritable Class AccionPanel
        Inherits ClaseBase

        Public Sub New(padre As AccionesPanel, dr As DataRow)
            MyBase.New(padre, dr)

            ' Children of an action are rows of BI_PARAMETROS_ACCION_PANEL.
            DefineHijos(Repo.Ds.BI_PARAMETROS_ACCION_PANEL)
        End Sub

        ''' <summary>
        ''' The name is derived from the assigned action, so the setter discards its value.
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                If Accion Is Nothing Then
                    Return "(Acción no asignada)"
                Else
                    Return Accion.Nombre
                End If
            End Get
            Set(value As String)
                'No hace nada
            End Set
        End Property

#Region "Campos por referencia"

        ''' <summary>
        ''' Acción del panel
        ''' </summary>
        Public Property Accion As Accion
            Get
                Return MiAccion
            End Get
            Set(value As Accion)
                ' The id must be stored first, because LimpiarParametros reads Accion back through
                ' MiAccion; the name change is raised last, since Nombre depends on Accion.
                MiAccion = value

                LimpiarParametros()
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' With no action, every child is removed. Otherwise, parameters that do not resolve or
        ''' that belong to another action are deleted, and then a child is added for each parameter
        ''' of the action that lacks one. Example: action A has p1 and p2, and the children point to
        ''' p1 and to q1 of action B; q1 is removed, p2 is added, and the result is p1, p2.
        ''' </summary>
        Public Sub LimpiarParametros()
            If Accion Is Nothing Then
                EliminaHijos()
                Exit Sub
            End If

            ' Iterates over an array copy, so EliminaElemento can delete children without
            ' disturbing the loop.
            For Each p In ParametrosAccionPanel.ToArray
                If p.ParametroAccion Is Nothing Then
                    'No deberían de haber, pero por si acaso
                    p.EliminaElemento()
                Else
                    ' Compares by object identity with Is, not by Id.
                    If p.ParametroAccion.Accion Is Accion Then
                        'Ok
                    Else
                        'La acción ha cambiado, eliminamos los parámetros que no corresponden
                        p.EliminaElemento()
                    End If
                End If
            Next

            'Buscamos si faltan parámetros por añadir
            For Each p In Accion.Parametros
                ' The lookup is also by identity, so a parameter is added only when no child
                ' resolves to that same Parametro instance.
                If BuscarParametroAccionPanel(p) Is Nothing Then
                    NuevoParametro(p)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Scans the children in order and returns the first one whose resolved ParametroAccion is
        ''' p; returns Nothing when none matches. Each check resolves the parameter again through
        ''' BuscarPrimo.
        ''' </summary>
        Public Function BuscarParametroAccionPanel(p As Parametro) As ParametroAccionPanel
            For Each pap In ParametrosAccionPanel()
                If pap.ParametroAccion Is p Then
                    Return pap
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' The parameter starts as a constant. When the action parameter has an Objeto, the panel's
        ''' main query is scanned and the first query object with the same Objeto turns it into a
        ''' non-constant linked through ID_OBJETO_CONSULTA. With no match it stays constant, and no
        ''' value is set.
        ''' </summary>
        Public Function NuevoParametro(p As Parametro) As ParametroAccionPanel
            If p Is Nothing Then Throw New SydadexArgumentoNulo("parametro")

            Dim dr As dsBingo.BI_PARAMETROS_ACCION_PANELRow = TablaHijosNewRow()

            dr.ID_PARAMETRO_ACCION_PANEL = Repo.NuevoId
            dr.ID_ACCION_PANEL = Id()
            dr.ID_PARAMETRO_ACCION = p.Id
            dr.ES_CONSTANTE = True

            TablaHijosRows.Add(dr)

            ' The row is already in the table, so changes made from here still apply to the stored
            ' row.
            If p.Objeto IsNot Nothing Then
                For Each oc In Panel.ConsultaPrincipal.ObjetosConsulta
                    If oc.Objeto Is p.Objeto Then
                        dr.ES_CONSTANTE = False
                        dr.ID_OBJETO_CONSULTA = oc.Id
                        Exit For
                    End If
                Next
            End If

            Return New ParametroAccionPanel(Me, dr)
        End Function

#End Region


#Region "Padres"

        Public Function AccionesPanel() As AccionesPanel
            Return padre()
        End Function

        Public Function Panel() As Panel
            Return AccionesPanel().Panel
        End Function

        Public Function Informe() As Informe
            Return AccionesPanel().Panel.Informe
        End Function

        Public Function Aplicacion() As Aplicacion
            Return AccionesPanel().Panel.Informe.Aplicacion
        End Function

#End Region


#Region "Campos tabla principal"

        ''' <summary>
        ''' Gives raw access to ID_ACCION, resolved inside Catalogo, with no side effects; the
        ''' public Accion property adds the parameter resync and the name notification.
        ''' </summary>
        Private Property MiAccion As Accion
            Get
                If AccionPanelRow.IsID_ACCIONNull Then
                    Return Nothing
                Else
                    Return BuscarPrimo(Catalogo, AccionPanelRow.ID_ACCION, Repo.Ds.BI_ACCIONES)
                End If
            End Get
            Set(value As Accion)
                If value Is Nothing Then
                    AccionPanelRow.SetID_ACCIONNull()
                Else
                    AccionPanelRow.ID_ACCION = value.Id
                End If
            End Set
        End Property

        ''' <summary>
        ''' Catálogo donde buscar la acción
        ''' </summary>
        Public Property Catalogo As Catalogo
            Get
                ' The catalog is resolved within the whole repository.
                If AccionPanelRow.IsID_CATALOGONull Then
                    Return Nothing
                Else
                    Return BuscarPrimo(Repo, AccionPanelRow.ID_CATALOGO, Repo.Ds.BI_CATALOGOS)
                End If
            End Get
            Set(value As Catalogo)
                If value Is Nothing Then
                    AccionPanelRow.SetID_CATALOGONull()
                Else
                    AccionPanelRow.ID_CATALOGO = value.Id
                End If
            End Set
        End Property

        Friend Function AccionPanelRow() As dsBingo.BI_ACCIONES_PANELRow
            Return DataRow()
        End Function

        ''' <summary>
        ''' Parsed from a text column. Any text that is not exactly an enum name falls back to
        ''' Accion: "Accion" gives TiposAccionPanel.Accion, while "xyz" or a numeric string such as
        ''' "0" also gives Accion, because only names are checked.
        ''' </summary>
        Public Property TipoAccion As TiposAccionPanel
            Get
                Dim t = GetType(TiposAccionPanel)

                If [Enum].GetNames(t).Contains(AccionPanelRow.TIPO_ACCION) Then
                    Return [Enum].Parse(t, AccionPanelRow.TIPO_ACCION)
                Else
                    Return TiposAccionPanel.Accion
                End If
            End Get
            Set(value As TiposAccionPanel)
                ' Stored as the enum name, which the getter can parse back.
                AccionPanelRow.TIPO_ACCION = value.ToString
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Returns a new list of the children typed as ParametroAccionPanel, so callers may delete
        ''' elements while iterating it.
        ''' </summary>
        Public Function ParametrosAccionPanel() As IEnumerable(Of ParametroAccionPanel)
            Dim tmp = New List(Of ParametroAccionPanel)

            For Each p In Hijos()
                tmp.Add(p)
            Next

            Return tmp
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New ParametroAccionPanel(Me, dr)
        End Function

    End Class

    ''' <summary>
    ''' Parámetro a pasar a una accion de un panel.
    ''' </summary>
    <AttMetaClase(TiposBase.ParametroAccionPanel, TiposBase.AccionPanel)>
    Public NotInheritable Class ParametroAccionPanel
        Inherits ClaseBase

        Public Sub New(padre As AccionPanel, dr As DataRow)
            MyBase.New(padre, dr)
        End Sub

        ''' <summary>
        ''' The name comes from the linked action parameter, so the setter is ignored.
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                If ParametroAccion Is Nothing Then
                    Return "(sin nombre)"
                Else
                    Return ParametroAccion.Nombre
                End If
            End Get
            Set(value As String)
                'No hace nada
            End Set
        End Property

#Region "Padres"

        Public Function AccionPanel() As AccionPanel
            Return padre()
        End Function

        Public Function Panel() As Panel
            Return AccionPanel().Panel
        End Function

        Public Function Informe() As Informe
            Return AccionPanel().Panel.Informe
        End Function

        Public Function Aplicacion() As Aplicacion
            Return AccionPanel().Panel.Informe.Aplicacion
        End Function

#End Region

#Region "Campos por referencia"

        ''' <summary>
        ''' Objeto Consulta
        ''' </summary>
        Public Property ObjetoConsulta As ObjetoConsulta
            Get
                ' Resolved within the report scope; NuevoParametro stores the id of a query object
                ' from the panel's main query.
                If ParametroAccionPanelRow.IsID_OBJETO_CONSULTANull Then
                    Return Nothing
                Else
                    Return BuscarPrimo(Informe, ParametroAccionPanelRow.ID_OBJETO_CONSULTA, Repo.Ds.BI_OBJETOS_CONSULTA)
                End If
            End Get
            Set(value As ObjetoConsulta)
                If value Is Nothing Then
                    ParametroAccionPanelRow.SetID_OBJETO_CONSULTANull()
                Else
                    ParametroAccionPanelRow.ID_OBJETO_CONSULTA = value.Id
                End If
            End Set
        End Property

        Public Property ParametroAccion As Parametro
            Get
                If ParametroAccionPanelRow.IsID_PARAMETRO_ACCIONNull Then
                    Return Nothing
                Else
                    ' Resolved within the owning AccionPanel's current Accion, so the result
                    ' depends on which action is assigned; LimpiarParametros treats a parameter
                    ' that does not resolve as one to delete.
                    Return BuscarPrimo(AccionPanel.Accion, ParametroAccionPanelRow.ID_PARAMETRO_ACCION, Repo.Ds.BI_PARAMETROS)
                End If
            End Get
            Set(value As Parametro)
                If value Is Nothing Then
                    ParametroAccionPanelRow.SetID_PARAMETRO_ACCIONNull()
                Else
                    ParametroAccionPanelRow.ID_PARAMETRO_ACCION = value.Id
                End If

                ' Raised because Nombre is derived from ParametroAccion.
                NombreCambiado_Click()
            End Set
        End Property

#End Region

        Friend Function ParametroAccionPanelRow() As dsBingo.BI_PARAMETROS_ACCION_PANELRow
            Return DataRow()
        End Function

        Public Property ValorConstante As String
            Get
                Return ParametroAccionPanelRow.VALOR_CONSTANTE
            End Get
            Set(value As String)
                ParametroAccionPanelRow.VALOR_CONSTANTE = value
            End Set
        End Property

        ''' <summary>
        ''' NuevoParametro sets this to False only when it links the parameter to a query object.
        ''' </summary>
        Public Property EsConstante As Boolean
            Get
                Return ParametroAccionPanelRow.ES_CONSTANTE
            End Get
            Set(value As Boolean)
                ParametroAccionPanelRow.ES_CONSTANTE = value
            End Set
        End Property

        Public Property TipoAccion As String
            Get
                Return ParametroAccionPanelRow.TIPO_ACCION
            End Get
            Set(value As String)
                ParametroAccionPanelRow.TIPO_ACCION = value
            End Set
        End Property


    End Class

    <AttMetaClase(TiposBase.Aplicaciones, TiposBase.Repo)>
    Public NotInheritable Class Aplicaciones
        Inherits ClaseBase
        Implements IEnumerable(Of Aplicacion)

#Region "Creación"

        ''' <summary>
        ''' Reads the children before adding the row, so the new row joins an already loaded
        ''' collection. The name is always "Aplicación 1", whatever applications already exist.
        ''' </summary>
        Public Function NuevaAplicacion() As Aplicacion
            LeeHijos()

            Dim dr As dsBingo.BI_APLICACIONESRow = TablaHijosNewRow()

            dr.ID_REPOSITORIO = Repo.Id
            dr.ID_APLICACION = Repo.NuevoId
            dr.DESCRIPCION = ""
            dr.NOMBRE = "Aplicación 1"
            dr.FECHA_CREACION = Date.Now
            ' The owner is set only when a user is connected; otherwise ID_PROPIETARIO stays
            ' unset.
            If Repo.UsuarioConectado IsNot Nothing Then
                dr.ID_PROPIETARIO = Repo.UsuarioConectado.Id
            End If
            dr.SEGURO = True

            TablaHijosRows.Add(dr)

            ' The new application is marked as having its postponable tables read, and its palette
            ' starts as Ninguno.
            Return New Aplicacion(Me, dr) With {
                .PaletaColores = TipoPaletasColores.Ninguno,
                .TablasPosponiblesLeidas = True
                }
        End Function

        ''' <summary>
        ''' Imports the source application's catalog first, if it has one that is not
        ''' application-specific and no local catalog shares its Guid, so the imported application
        ''' has a catalog to refer to. A Nothing result from ImportarElemento is raised as a
        ''' SydadexException.
        ''' </summary>
        Public Sub ImportarAplicacion(appOrigen As Aplicacion)
            If appOrigen Is Nothing Then Throw New ArgumentNullException(NameOf(appOrigen))

            If appOrigen.Catalogo IsNot Nothing AndAlso Not appOrigen.Catalogo.EsDeAplicacion() AndAlso Repo.Catalogos.BuscaCatalogoPorGuid(appOrigen.Catalogo.Guid) Is Nothing Then
                Repo.Catalogos.ImportarCatalogo(appOrigen.Catalogo)
            End If

            If ImportarElemento(appOrigen) Is Nothing Then
                Throw New SydadexException("Se ha producido un error al importar una aplicación.")
            End If
        End Sub

#End Region

#Region "Inicialización"

        Sub New(padre As Repo)
            MyBase.New(padre, Nothing)
            Nombre = "Aplicaciones"

            ' Binds the children to the BI_APLICACIONES table; NewClaseHija wraps each row as an
            ' Aplicacion.
            DefineHijos(Repo.Ds.BI_APLICACIONES)
        End Sub

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Aplicacion(Me, dr)
        End Function

#End Region

#Region "Interface"

        ''' <summary>
        ''' Same snapshot enumeration as in AccionesPanel, here typed as Aplicacion.
        ''' </summary>
        Public Shadows Function GetEnumerator() As IEnumerator(Of Aplicacion) Implements IEnumerable(Of Aplicacion).GetEnumerator
            Dim tmp = New List(Of Aplicacion)

            For Each o In Hijos()
                tmp.Add(o)
            Next

            Return tmp.GetEnumerator
        End Function
        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Hijos().GetEnumerator
        End Function

#End Region

#Region "Leer camapos hijos"

        ''' <summary>
        ''' Names the BI_APLICACIONES and BI_PERMISOS tables as the ones whose reading can be
        ''' postponed.
        ''' </summary>
        Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
            Return New List(Of String) From {Repo.Ds.BI_APLICACIONES.TableName, Repo.Ds.BI_PERMISOS.TableName}
        End Function

#End Region

    End Class

End Namespace
