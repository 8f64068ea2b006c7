Imports Sydadex.Framework.General
Imports System.Reflection

Namespace Comun

    ''' <summary>
    ''' Permite crear acciones dinámicamente sólo con crear un método público 
    ''' sin argumentos, y asignando el atributo <see cref="Sydadex.BI.Core.AccionAttribute"/> a este método.
    ''' </summary>
    ''' <remarks>
    ''' Se encarga de mostrar los nuevos métodos como Acciones en el menú contextual, y gestionar
    ''' los accesos directos definidos en <see cref="Sydadex.BI.Core.AccionAttribute.Keys"/>
    ''' </remarks>
    ''' <history>
    ''' 02/04/2008 Crear
    ''' </history>
    Friend Class AutoAcciones

        ''' <summary>
        ''' Returned in the order set by ComparerAcciones, without any actions removed by
        ''' OcultarAccion.
        ''' </summary>
        Public Function Items() As IEnumerable(Of AutoAccion)
            Return Me._Items
        End Function

        Public Function Repo() As Sydadex.BI.Repositorio.Repo
            If Me.Base IsNot Nothing Then
                Return Me.Base.Repo
            Else
                Return Nothing
            End If
        End Function

#Region "Definiciones"

        ''' <summary>
        ''' Contiene las acciones disponibles para la instancia y las teclas de método abreviado
        ''' </summary>
        ''' <history>
        ''' 02/04/2008 Crear
        ''' </history>
        Private _Items As New List(Of AutoAccion)

        Friend Instancia As Object

        Friend Base As Sydadex.BI.Core.ClaseBase

        Private _InfoTipoBase As InfoTipoBase
        ''' <summary>
        ''' Resolved on first use and then cached; it needs Base to be set and Base.Repo.UI to be a
        ''' UIRepo.
        ''' </summary>
        Public Function InfoTipoBase() As InfoTipoBase
            If _InfoTipoBase Is Nothing Then
                _InfoTipoBase = CType(Me.Base.Repo.UI, Sydadex.UI.Repositorio.UIRepo).DicInfoTipos(Me.Base.Tipo)
            End If
            Return _InfoTipoBase
        End Function

        ''' <summary>
        ''' Keyed by member name, and both Item overloads look actions up here.
        ''' </summary>
        Private Dic As New Dictionary(Of String, AutoAccion)

#End Region

#Region "Constructor"

        ''' <param name="miInstancia">
        ''' La instancia de cuyos miembros <see cref="Sydadex.BI.Core.AccionAttribute"/> queremos convertir en acciones
        ''' </param>
        Friend Sub New(ByVal miInstancia As Object)
            Me.New(miInstancia, Nothing)
        End Sub

        ''' <summary>
        ''' Only public members are scanned, and the attribute must be declared directly on the
        ''' member because inherited attributes are not considered.
        ''' </summary>
        Friend Sub New(ByVal miInstancia As Object, ByVal miBase As Sydadex.BI.Core.ClaseBase)
            If miInstancia Is Nothing Then Throw New ArgumentNullException("miInstancia")
            Me.Instancia = miInstancia
            Me.Base = miBase
            Dim members() As MemberInfo = miInstancia.GetType.GetMembers

            For Each member As MemberInfo In members
                If member.IsDefined(GetType(Sydadex.BI.Core.AccionAttribute), False) Then
                    ' A member whose AutoAccion cannot be built goes into neither _Items nor Dic,
                    ' so it never shows up as an action.
                    Try
                        Dim a As AutoAccion = New AutoAccion(Me, member)
                        Me._Items.Add(a)
                        Me.Dic.Add(member.Name, a)
                    Catch ex As Exception
                        'No implementado
                    End Try
                End If
            Next

            ' Sorted once, here; the context menu is built in this order.
            Me._Items.Sort(New ComparerAcciones)

        End Sub

#End Region

        Public Function TengoPermiso(ByVal d As AddressOfAccion) As Boolean
            '- Si no declaras la acción es como si no la supiera hacer, no tienes permiso
            If d IsNot Nothing AndAlso Not Me.Dic.ContainsKey(d.Method.Name) Then Return False
            Dim a As AutoAccion = Item(d)
            If a IsNot Nothing Then
                Return a.ConPermiso
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' The action is also removed from _Items so a rebuilt menu leaves it out, but it stays in
        ''' Dic, so Item can still find it.
        ''' </summary>
        Friend Sub OcultarAccion(ByVal d As AddressOfAccion)
            Dim a As AutoAccion = Item(d)
            If _ContextMenuStrip IsNot Nothing Then
                For Each mi As ToolStripMenuItem In _ContextMenuStrip.Items
                    If mi.Tag Is a Then
                        _ContextMenuStrip.Items.Remove(mi)
                        ' Leaving the loop right after Remove keeps the item collection from being
                        ' enumerated after it has changed.
                        Exit For
                    End If
                Next
            End If
            _Items.Remove(a)
        End Sub

        Public Function Item(ByVal nombreMiembro As String) As AutoAccion
            Trace.WriteLine(nombreMiembro)
            ' The assert only reports through the trace listeners; a missing name still throws
            ' KeyNotFoundException on the next line.
            Trace.Assert(Me.Dic.ContainsKey(nombreMiembro))
            Return Me.Dic(nombreMiembro)
        End Function

        Public Function Item(ByVal del As AddressOfAccion) As AutoAccion
            If del Is Nothing Then Throw New ArgumentNullException("del")
            ' The lookup uses the delegate's method name, so the delegate has to point at the
            ' attribute-marked member with that exact name.
            Return Me.Dic(del.Method.Name)
        End Function

        ''' <summary>
        ''' Devuelve un valor Boolean indicando si un método booleano está declarado
        ''' </summary>
        ''' <param name="propiedadBooleana">El nombre de la propiedad booleana</param>
        ''' <remarks>
        ''' Para definir una propiedad booleana:
        ''' <code>
        ''' Protected Overridable Function PuedoCopiar() As Boolean
        '''    Return Editando
        ''' End Function
        ''' 
        ''' Public Overridable Sub Copiar() Handles Acciones.Copiar
        '''     Copiar()
        ''' End Sub
        ''' </code>
        ''' Fijamos que hay dos métodos. El primero no usa el atributo. Es una función booleana que determina
        ''' si el segundo método está permitido o no en el contexto actual. El segundo método es el ejecutor
        ''' de la acción y define el atributo Acción con todas sus opciones. En este caso la función booleana
        ''' podríamos usarla en Sub(e) asociados a eventos, para poder activar o desactivar el procedimiento,
        ''' por ejemplo al mostrar el menú contextual para desactivar el botón corres-
        ''' pondiente.
        ''' </remarks>
        Public Function EsVisible(ByVal propiedadBooleana As String) As Boolean
            Return Item(propiedadBooleana).ConPermiso
        End Function

        Public Sub EstablecerIcono32(ByVal metodo As String, ByVal ico As System.Drawing.Icon)
            ' Unlike the 16-pixel setters, this does not clear a menu that has already been built.
            Item(metodo).Icono32 = Graficos.IcoToBitmap(ico, 32)
        End Sub

        Friend Sub EstablecerIcono32(ByVal del As AddressOfAccion, ByVal ico As System.Drawing.Icon)
            Item(del).Icono32 = Graficos.IcoToBitmap(ico, 32)
        End Sub

        ''' <param name="bmp16">
        ''' El icono asociado a la acción, un bitmap de 16x16
        ''' </param>
        ''' <param name="metodo">
        ''' El nombre del método del que tenemos que actualizar
        ''' la acción. Ese método debe tener el atributo <see cref="Sydadex.BI.Core.AccionAttribute"/>
        ''' </param>
        ''' <history>
        ''' 25/04/2008 Crear
        ''' </history>
        Public Sub EstablecerIcono16(ByVal metodo As String, ByVal bmp16 As System.Drawing.Bitmap)
            Item(metodo).Icono16 = bmp16
            ' Clearing the cached menu makes the next ContextMenuStrip call build a new one with
            ' the new icon; a strip handed out earlier keeps its old items.
            Me._ContextMenuStrip = Nothing
        End Sub

        ''' <obsolete>Ver EstablecerIcono16</obsolete>
        ''' <remarks>
        ''' La sobrecarga la han heredado. Si llamamos a EstablecerIcono podíamos estar modificando 16 o 32.
        ''' </remarks>
        Friend Sub EstablecerIcono(ByVal del As AddressOfAccion, ByVal bmp16 As System.Drawing.Bitmap)
            EstablecerIcono16(del, bmp16)
        End Sub

        Friend Sub EstablecerIcono16(ByVal del As AddressOfAccion, ByVal bmp16 As System.Drawing.Bitmap)
            Item(del).Icono16 = bmp16
            Me._ContextMenuStrip = Nothing 'Resetear para generar uno nuevo al llamar a este
        End Sub

        Private WithEvents _ContextMenuStrip As ContextMenuStrip

        Public Function ContextMenuStrip() As ContextMenuStrip
            ' Built once and cached until an Icono16 setter clears it. Permission and visibility
            ' are read only at build time, so later changes show up only after a rebuild.
            If Me._ContextMenuStrip Is Nothing Then
                Me._ContextMenuStrip = New ContextMenuStrip
                Dim tsm As ToolStripItem

                'Creamos un menú contextual rápidamente
                For Each a As AutoAccion In Me._Items
                    If a.EstaEnMenuContextual AndAlso Not a.SiempreOculto AndAlso a.ConPermiso AndAlso Not a.EsMenuVacio Then
                        tsm = a.NuevoMenuItem
                        ' The Tag links each menu item back to its action; OcultarAccion and the
                        ' Opening handler both rely on it.
                        tsm.Tag = a
                        Me._ContextMenuStrip.Items.Add(tsm)
                    End If
                Next

            End If
            Return Me._ContextMenuStrip
        End Function

        Public Sub ShowContextMenu(ByVal c As Control)
            If c Is Nothing Then Throw New ArgumentNullException("c")
            ' Opens at the current mouse position, converted into c's client coordinates.
            Me.ContextMenuStrip.Show(c, c.PointToClient(Control.MousePosition))
        End Sub

        ''' <summary>
        ''' Check marks are refreshed every time the menu opens, because an action's Checked value
        ''' can change between openings; only one level of submenus is covered.
        ''' </summary>
        Private Sub _ContextMenuStrip_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _ContextMenuStrip.Opening
            Dim mis = _ContextMenuStrip.Items.Cast(Of Object).
                Where(Function(m) TypeOf (m) Is ToolStripMenuItem)
            For Each mim As ToolStripMenuItem In mis
                If mim.HasDropDownItems Then
                    For Each smi As ToolStripMenuItem In mim.DropDownItems.Cast(Of Object).
                        Where(Function(sm) TypeOf (sm) Is ToolStripMenuItem)
                        ' Submenu items whose Tag is not an AutoAccion are left as they are.
                        If smi.Tag IsNot Nothing AndAlso TypeOf (smi.Tag) Is AutoAccion Then
                            smi.Checked = CType(smi.Tag, AutoAccion).Checked
                        End If
                    Next
                Else
                    mim.Checked = CType(mim.Tag, AutoAccion).Checked
                End If
            Next
        End Sub
    End Class

End Namespace
