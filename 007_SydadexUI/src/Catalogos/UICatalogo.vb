' Wraps a catalog for the user interface and chooses its properties form, its actions and a size
' check for that form. Whether the catalog is a cube is read in PostConstructor to hide export,
' and again in FormPropiedades to pick between FrmCubo and FrmCatalogo. The action methods work on
' the catalog returned by Catalogo. GenerateSQL and ExecuteBIQL run a BIQL string through
' Sql.Context to get SQL, then run that SQL on the same catalog.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Catalogo)> _
    Friend Class UICatalogo
        Inherits Comun.UIBase

#Region "PropFuncDominio"

        ''' <summary>
        ''' Returns Base as a Catalogo; the constructor accepts only a Catalogo, so every member
        ''' here reaches the domain object through this accessor.
        ''' </summary>
        Public Function Catalogo() As BI.Catalogos.Catalogo
            Return Base
        End Function

#End Region

#Region "UIBase"

        Public Sub New(ByVal miBase As BI.Catalogos.Catalogo)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' Cube catalogs lose the "Guardar en local" action, so Exportar is reachable only for
        ''' non-cube catalogs.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            If Me.Catalogo.EsCubo Then
                AutoAcciones.OcultarAccion(AddressOf Exportar)
            End If
        End Sub

        ''' <summary>
        ''' Both branches pass the same catalog; only EsCubo decides the form type.
        ''' </summary>
        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            If Me.Catalogo.EsCubo Then
                Return New FrmCubo(Catalogo)
            Else
                Return New FrmCatalogo(Catalogo)
            End If
        End Function

#Region "Test"

        ''' <summary>
        ''' Fails if the properties form is under 500 wide or under 360 high; a 480x400 form throws
        ''' on the width check before height is examined.
        ''' </summary>
        Public Overrides Sub Test()
            Dim fr As System.Windows.Forms.UserControl = FormPropiedades()
            If fr.Size.Width < 500 Then
                Throw New FormatException("Formulario demasiado pequeño")
            End If
            If fr.Size.Height < 360 Then
                Throw New FormatException("Formulario demasiado pequeño")
            End If
        End Sub

#End Region

#End Region

#Region "Actions"

        ''' <summary>
        ''' The getter reports whether the action named by this string is visible; assigning a value
        ''' changes nothing.
        ''' </summary>
        <BI.Core.AccionAttribute("Propiedades general", 0), BI.Core.SoloDisenadoresAttribute, BI.Core.SiempreOculto()> _
        Public Property AbrirDisenadorCatalogos() As Boolean
            Get
                Return AutoAcciones.EsVisible("AbrirDisenadorCatalogos")
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        <BI.Core.AccionAttribute("Propiedades", 1), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <BI.Core.AccionAttribute("Eliminar catálogo", 3), BI.Core.SoloDisenadoresAttribute(), BI.Core.SoloPropietarioAttribute()> _
        Public Sub EliminaCatalogo()
            ' The catalog is deleted only when the user confirms; a "no" leaves it untouched.
            If Comun.Box.Question(String.Format("¿Está seguro que desea eliminar el CATALOGO '{0}'?", Catalogo.Nombre)) Then
                Catalogo.EliminaElemento()
            End If
        End Sub

        <BI.Core.AccionAttribute("Guardar en local", 2), BI.Core.SoloDisenadoresAttribute(), BI.Core.SoloPropietarioAttribute()> _
        Public Sub Exportar()
            If Comun.Box.Question("Esta operación puede tardar bastante tiempo. ¿Quiere continuar?") Then
                ' GuardarSolucion returning False is reported as a cancellation rather than an
                ' error.
                If Repositorio.UIRepo.GuardarSolucion(Catalogo.ExportarElemento(), Catalogo.Nombre) Then
                    Comun.Box.MensajeInfo("Ha finalizado la exportación del catálogo.")
                Else
                    Comun.Box.MensajeInfo("Se ha cancelado la exportación del catálogo.")
                End If
            End If
        End Sub
#End Region

#Region "AuxMethods"

        Public Function GenerateSQL(ByVal biql As String) As String
            ' A new context bound to this catalog is built per call, so no parse state carries
            ' over between queries.
            Dim context As Sql.Context = New Sql.Context(Catalogo)
            Return context.Parse(biql)
        End Function

        Public Function ExecuteBIQL(ByVal biql As String) As Data.DataTable
            ' The BIQL is first turned into SQL and only then executed against the catalog.
            Dim sql As String = GenerateSQL(biql)
            Return Catalogo.ExecuteQuery(sql)
        End Function

#End Region

    End Class
End Namespace
