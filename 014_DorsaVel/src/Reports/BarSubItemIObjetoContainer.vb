Imports DevExpress.Xpf.Bars
Imports System.Windows
Imports System.Windows.Input

Imports Sydadex.Sql
Imports ValmeZo

Namespace Reports
''' <summary>
''' BarSubItem que contiene una jerarquía de Carpetas de objetos de negocio de SYDADEX.
''' Permite añadir los ítems a la barra en el negocio de GerenteDeacceso, GerenteDeMenus,
''' EditorDeConsulta,... Cuando está aún sin cargar los elementos que contiene, va creando los
''' elementos a medida que se la va mostrando (con un sencillo monkey-patching).
''' </summary>
''' <remarks></remarks>
Public Class BarSubItemIObjetoContainer : Inherits BarSubItem

    ''' <summary>
    ''' Not enumerated until the submenu is first hovered, so building a large folder tree costs
    ''' nothing up front.
    ''' </summary>
    Private ReadOnly Objects As IEnumerable(Of ICommonBusinessItem)

    Private ReadOnly Commando As Comando

    ''' <summary>
    ''' Set once the children have been added and never reset, so later changes to Objects are not
    ''' picked up.
    ''' </summary>
    Private ItemsCargados As Boolean = False

    ''' <summary>
    ''' Makes DevExpress create the subclassed link and link control for this item. Without these
    ''' registrations the MouseEnter hook never exists and the submenu stays empty.
    ''' </summary>
    Shared Sub New()
        BarItemLinkCreator.Default.RegisterObject(GetType(BarSubItemIObjetoContainer),
                                                  GetType(BarSubItemIObjetoContainerLink),
                                                  Function(x) New BarSubItemIObjetoContainerLink())
        BarItemLinkControlCreator.Default.RegisterObject(GetType(BarSubItemIObjetoContainerLink),
                                                         GetType(BarSubItemIObjetoContainerLinkControl),
                                                         Function(x) New BarSubItemIObjetoContainerLinkControl())
    End Sub

    Sub New(ByVal name As String,
            objects As IEnumerable(Of ICommonBusinessItem),
            command As Comando)
        Me.Objects = objects
        Me.Commando = command
        ' This command does nothing when run. It only mirrors the real command's CanExecute for
        ' the item's CommandParameter, so IsEnabled follows the real command.
        Me.Command = New Comando(Sub()
                                 End Sub, Function(o) command.CanExecute(o))
        ' Hides the entry whenever the real command cannot execute for its object.
        SetBinding(BarItem.IsVisibleProperty, New Data.Binding("IsEnabled") With {.RelativeSource = Data.RelativeSource.Self})
        MyBase.Content = name
    End Sub

    ''' <summary>
    ''' obj.Items may be Nothing and is then treated as empty.
    ''' </summary>
    Sub New(ByVal obj As ICommonBusinessItem,
            command As Comando)
        Me.New(obj.CurrentLocalizedName(),
               obj.Items.EmptyIfNull.OfType(Of ICommonBusinessItem)(),
               command)
        ' Folders keep the no-op command, so clicking one only opens it. Non-folders that have
        ' children also run the real command.
        If Not obj.EsCarpeta Then
            MyBase.Command = command
        End If
    End Sub

#Region " Poner los elementos en los BarSubItems "

    ''' <summary>
    ''' Vacía el Items del BarSubItem, y llena con los elementos a partir de los
    ''' objetos configurados.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateItems()
        ' The guard keeps children from being added twice if this is reached again.
        If Not ItemsCargados Then
            For Each item In GetNewItems()
                Items.Add(item)
            Next
            ItemsCargados = True
        End If
    End Sub

    '''<summary>
    ''' Crea a partir del DataSource, una lista de BarItems que representan
    ''' la lista de objetos, tal y como se entendería en el concepto de 
    ''' la Carpeta del Gerente del Acceso.
    ''' </summary>
    Function GetNewItems() As IEnumerable(Of BarItem)
        ' Lazy query: every enumeration creates new BarItems. PopulateItems enumerates it exactly
        ' once.
        Return From obj In Objects Select CreateBarItemOf(obj, Commando)
    End Function

    Private Shared Function CreateBarItemOf(ByVal o As ICommonBusinessItem, ByVal command As ICommand) As BarItem
        Dim i As BarItem 'la acción para abrir la consulta

        ' A non-folder with no children becomes a plain button. Folders and objects with children
        ' become nested containers, which are filled lazily in turn.
        If (Not o.EsCarpeta) AndAlso o.Items.EmptyIfNull.Count = 0 Then
            i = New BarButtonItem() With {.Content = o.CurrentLocalizedName(), .Command = command}
        Else
            i = New BarSubItemIObjetoContainer(o, command)
        End If
        ' The command, and the CanExecute check on the container, receive the business object as
        ' parameter.
        i.CommandParameter = o

        'Las siguientes líneas corrigen la cutrería que hace el Copy(), en BarItem, de DevExpress
        'Copy, al copiar automáticamente, genera nombres nuevos para el BarSubItem base que está clonando,
        'en este caso no interesa que los nombres sean obvios 'BarSubItem1' o así, por lo que cuando Copy() los 
        'genera, los sustituimos por el nombre del objeto de negocio -y cuidando de no repetirnos-.
        DXFunctions.AssignUniqueName(i, o.Name)

        'las líneas del Copy estas también son de chichinabo (o yo no conozco el truquito), lo que
        'hacen es sustituir el glyph del original por un glyph original y ¡"comiéndose" el de la copia!
        'Esta es la manera correcta de hecho:
        i.Glyph = o.Icono()

        Return i
    End Function
#End Region

#Region " BarSubItemIObjetoContainerLink & LinkControl "

    ''' <summary>
    ''' BarSubItem es uno de esos engendros DevExpress donde nada se hace por
    ''' método estándar, con clases extensibles etc, no: hay que monkey-patchar. BarSubItem tiene
    ''' el método virtual 'CreateItemLink()', cuyo maravilloso valor de retorno es el link al ítem. Este
    ''' link es una clase interna, bien oculta, y sin posibilidad de acceder a él. El objetivo de esta clase,
    ''' es la de optimizar la carga de elementos en el BarSubItemIObjetoContainer, que tarda las mierdas del
    ''' DevExpress. Si usáramos las acciones de menú, sólo habría que patchar 'ShowCore', pero no, tenemos
    ''' que los links se comportan "haciendo cositas" que no están documentadas (crean instancias de 
    ''' controles invisibles para hacer la gestión con ellos, lo hacemos todo "a mano").
    ''' Para poder acceder a la instancia del link, tendríamos que acceder a este método
    ''' "CreateItemLink" y ponerle un breakpoint para ir viendo que: la primer instancia que pasa en el debugging,
    ''' es el link que nos interesa (ya que se recrean todos seguidos sob demanda, la primer petición
    ''' antes de 'MouseEnter', ya que creemos que se crea durante el 'MouseEnter')...
    ''' Así pues, hacemos un link base, para esta clase derivada de BarSubItem, y entonces lo inicializamos
    ''' en su constructor y tenemos a mano la instancia.
    ''' </summary>
    Private Class BarSubItemIObjetoContainerLink : Inherits BarSubItemLink
    End Class

    ''' <summary>
    ''' ¡Y también la Link-Control! Es de la que dependemos para conocer cuándo se despliega,
    ''' para interceptarlo y parchear las magnitudes (patchear Popup de la PopupMenu)
    ''' </summary>
    Private Class BarSubItemIObjetoContainerLinkControl : Inherits BarSubItemLinkControl

        Sub New()
            'KEY PART, ok, necesitamos que se vayan creando "al vuelo" in the middle of the road,
            'pues somos la rata capada y somos impacientes, así que nos enganchamos a este evento
            'para meter los elementos en el momento en que sean necesarios
            AddHandler MouseEnter, AddressOf CallPopulateItemsFirstTimeMouseEnter
        End Sub

        Public Shadows ReadOnly Property BarSubItem() As BarSubItemIObjetoContainer
            Get
                ' Always this container type, because of the link registrations in the shared
                ' constructor.
                Return DirectCast(MyBase.Item, BarSubItemIObjetoContainer)
            End Get
        End Property

        Private Sub CallPopulateItemsFirstTimeMouseEnter(sender As Object, e As MouseEventArgs)
            BarSubItem.PopulateItems()
            ' Unhooked after the first hover, so later hovers do no work.
            RemoveHandler MouseEnter, AddressOf CallPopulateItemsFirstTimeMouseEnter
        End Sub
    End Class

#End Region

End Class

End Namespace
