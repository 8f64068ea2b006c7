Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas

Namespace Comun
''' <summary>
''' El selector de elementos de <see cref="FrmSeleccionar"/> con lo que piden los formularios: títulos, un
''' elemento actual, si admite ninguno o carpetas, y atajos para ver tareas y pedir parámetros dinámicos.
''' </summary>
Public Class Seleccionador
    Inherits FrmSeleccionar
    Implements IBingoForm

    Private TituloCorto As String = "Seleccionar elemento"
    Private Titulo As String = "Seleccione un elemento de la lista"
    Public Property AdmitirNulo As Boolean = True
    Public Property AdmitirCarpetas As Boolean = True

    Public Sub New(ByVal elementoPermitido As TiposBase)
        MyBase.New(elementoPermitido)
    End Sub

    Public Property MostrarOcultos As Boolean
        Get
            Return tv.MostrarOcultos
        End Get
        Set(ByVal value As Boolean)
            tv.MostrarOcultos = value
        End Set
    End Property

    Public Sub FijarTitulos(ByVal miTituloCorto As String, Optional ByVal miTitulo As String = "")
        TituloCorto = miTituloCorto
        Titulo = miTitulo
    End Sub

    ''' <summary>Muestra el árbol bajo padre con actual seleccionado. True si se acepta.</summary>
    Public Function Seleccionar(ByVal padre As ClaseBase, Optional ByVal actual As ClaseBase = Nothing) As Boolean
        If padre Is Nothing Then Throw New ArgumentNullException("padre")
        tv.ElementoPadre = padre
        Return Mostrar(actual)
    End Function

    ''' <summary>Como Seleccionar, con los hijos directos de padre como lista (sin desplegar ramas).</summary>
    Public Function SeleccionarDeLista(ByVal padre As ClaseBase, Optional ByVal actual As ClaseBase = Nothing) As Boolean
        tv.ShowPlusMinus = False
        tv.ShowRootLines = False
        AddHandler tv.BeforeExpand, Sub(s, e) e.Cancel = True
        Return Seleccionar(padre, actual)
    End Function

    ''' <summary>Elige una conexión (servidor) entre las de las tecnologías.</summary>
    Public Function SeleccionarServidor(ByVal tecnologias As BI.Recursos.Tecnologias, Optional ByVal actual As ClaseBase = Nothing) As Boolean
        SoloServidores = True
        tv.EstablecerElementosPermitidos(TiposBase.Tecnologia, TiposBase.Servidores, TiposBase.Servidor)
        Return Seleccionar(tecnologias, actual)
    End Function

    Private SoloServidores As Boolean

    ''' <summary>Elige una columna de las consultas de los paneles de un informe.</summary>
    Public Function SeleccionarObjetoConsulta(ByVal paneles As BI.Aplicaciones.Paneles, Optional ByVal actual As ClaseBase = Nothing) As Boolean
        For Each p In paneles.TodosLosPaneles
            If p.ConsultaPrincipal IsNot Nothing Then tv.NuevoHijo(p.ConsultaPrincipal.ObjetosConsulta)
        Next
        Return Mostrar(actual)
    End Function

    Private Function Mostrar(ByVal actual As ClaseBase) As Boolean
        If actual IsNot Nothing Then ElementoSeleccionado = actual
        Return Abrir(TituloCorto, Titulo, MsgBoxStyle.OkCancel)
    End Function

    ''' <summary>Comprueba que la selección es admisible (no vacía, no carpeta, del tipo pedido) y la guarda.</summary>
    Public Shadows Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Dim el = tv.ElementoSeleccionado
        If el Is Nothing AndAlso Not AdmitirNulo Then
            Box.MensajeExclamativo("Seleccione un elemento de la lista.")
            Return False
        End If
        If el IsNot Nothing AndAlso el.EsCarpeta AndAlso Not AdmitirCarpetas Then
            Box.MensajeExclamativo("No puede seleccionar una carpeta.")
            Return False
        End If
        If el IsNot Nothing AndAlso SoloServidores AndAlso el.Tipo <> TiposBase.Servidor Then
            Box.MensajeExclamativo("Seleccione una conexión.")
            Return False
        End If
        If el IsNot Nothing AndAlso tv.ElementosPermitidos.Count > 0 AndAlso Not tv.ElementosPermitidos.Contains(el.Tipo) Then
            Box.MensajeExclamativo("Seleccione un elemento de la lista.")
            Return False
        End If
        Return MyBase.Aceptar()
    End Function

    ''' <summary>Pide los valores de los filtros dinámicos. True si el usuario cambió alguno.</summary>
    Public Shared Function PreguntarFiltrosDinamicos(ByVal filtros As IEnumerable(Of FiltroConsulta)) As Boolean
        Dim antes = filtros.Select(Function(f) Tuple.Create(f.Texto, f.Activo)).ToList
        Using frm As New Consultas.FrmParametrosDinamicos(filtros)
            If Not FrmBasico.Abrir(frm) Then Return False
        End Using
        Dim i As Integer = 0
        For Each f In filtros
            If f.Texto <> antes(i).Item1 OrElse f.Activo <> antes(i).Item2 Then Return True
            i += 1
        Next
        Return False
    End Function

    Public Shared Sub VerTareaQuery(ByVal tarea As TareaQuery)
        VerTareasQuery({tarea})
    End Sub

    Public Shared Sub VerTareasQuery(ByVal tareas As IEnumerable(Of TareaQuery))
        Using frm As New Consultas.ucTareasQuery(tareas.ToList)
            FrmBasico.Abrir(frm)
        End Using
    End Sub

    Public Shared Sub VerTareasAccion(ByVal tarea As TareaAccion)
        VerTareasAccion({tarea})
    End Sub

    Public Shared Sub VerTareasAccion(ByVal tareas As IEnumerable(Of TareaAccion))
        Using frm As New Consultas.ucTareasAccion(tareas.ToList)
            FrmBasico.Abrir(frm)
        End Using
    End Sub

    ''' <summary>Muestra el registro de un cálculo de cubo.</summary>
    Public Shared Sub VerTareaCubo(ByVal tarea As TareaCubo)
        Using frm As New FrmVerTexto(tarea.ToString, False)
            FrmBasico.Abrir(frm)
        End Using
    End Sub
End Class
End Namespace
