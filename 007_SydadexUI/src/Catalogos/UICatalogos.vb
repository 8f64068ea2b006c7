' Wraps the catalog collection for the user interface: it creates ROLAP and in-memory catalogs,
' runs the new-catalog wizard, imports catalogs from a repository file and opens the
' administration form. Each creation path builds the catalog first and deletes it again if the
' user does not confirm it. That way no half-defined catalog is left in the collection.
' PostConstructor hides ROLAP creation when the collection belongs to the application.
Namespace Catalogos

    <BI.Core.AttMetaClase(BI.Core.TiposBase.Catalogos)> _
    Friend Class UICatalogos
        Inherits Comun.UIBase

#Region "Constructores"

        Public Sub New(ByVal miBase As BI.Catalogos.Catalogos)
            MyBase.New(miBase)
        End Sub

        ''' <summary>
        ''' Application catalog collections cannot get new ROLAP catalogs through this action.
        ''' </summary>
        Public Overrides Sub PostConstructor()
            If Catalogos.EsDeAplicacion Then
                AutoAcciones.OcultarAccion(AddressOf Me.NuevoCatalogoRolap)
            End If
        End Sub

#End Region

#Region "PropFuncDominio"

        Public Function Catalogos() As BI.Catalogos.Catalogos
            Return Base
        End Function

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmAdminCatalogos(Catalogos)
        End Function

        Public Sub AdministrarCatalogos()
            ' The Using block disposes the administration form once AbrirAdministrador returns.
            Using fr As System.Windows.Forms.UserControl = FormPropiedades()
                Comun.FrmBasico.AbrirAdministrador(fr, Base.Repo)
            End Using
        End Sub

        Public Function AsistenteNuevoCatalogo() As BI.Catalogos.Catalogo
            ' The catalog exists in the collection before the wizard opens, so abandoning the
            ' wizard needs the clean-up below.
            Dim nuevoCatalogo As BI.Catalogos.Catalogo = Me.Catalogos.NuevoCatalogoRolap
            Using frm As FrmAsistenteNuevoCatalogo = New FrmAsistenteNuevoCatalogo(nuevoCatalogo)
                Comun.UIHelpers.AbrirFormulario(frm)
            End Using
            ' An empty name after the wizard closes is treated as abandonment: the catalog is
            ' deleted and callers receive Nothing, which they must handle.
            If nuevoCatalogo.Nombre = "" Then
                nuevoCatalogo.EliminaElemento()
                Return Nothing
            Else
                Return nuevoCatalogo
            End If
        End Function

#Region "Test"

        Public Overrides Sub Test()
            ' Creates a catalog, cancels its wizard, then deletes the catalog so the test leaves
            ' the collection as it found it.
            Dim cat As BI.Catalogos.Catalogo = Me.Catalogos.NuevoCatalogoRolap
            Using frm As FrmAsistenteNuevoCatalogo = New FrmAsistenteNuevoCatalogo(cat)
                frm.Cancelar()
            End Using
            cat.EliminaElemento()
        End Sub

#End Region

#End Region

#Region "Actions"

        <BI.Core.AccionAttribute("Nuevo catálogo ROLAP", 1), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub NuevoCatalogoRolap()
            ' If the properties dialog returns False, the catalog just created is deleted.
            Dim cat As BI.Catalogos.Catalogo = Catalogos.NuevoCatalogoRolap
            If Not cat.UI.AbrirPropiedades Then
                cat.EliminaElemento()
            End If
        End Sub

        <BI.Core.AccionAttribute("Nuevo cubo in-memory", 2), BI.Core.SoloDisenadoresAttribute()> _
        Public Sub NuevoCubo()
            ' Same create-then-confirm pattern as NuevoCatalogoRolap, but with an in-memory
            ' catalog.
            Dim cat As BI.Catalogos.Catalogo = Catalogos.NuevoCatalogoMolap
            If Not cat.UI.AbrirPropiedades Then
                cat.EliminaElemento()
            End If
        End Sub

        <BI.Core.AccionAttribute("Importar catálogo", 3), BI.Core.SoloAdministradoresAttribute()> _
        Public Sub ImportarCatalogo()
            ' Nothing means no file was chosen, and the method does nothing.
            Dim rep As BI.Repositorio.Repo = Repositorio.FrmRepositorio.AbrirRepositorioArchivo
            If rep IsNot Nothing Then
                If rep.Catalogos.Count = 0 Then
                    Comun.Box.MensajeExclamativo("Este archivo no tiene ningún catálogo")
                    Exit Sub
                End If
                ' Counts accepted catalogs so the closing message appears only if at least one was
                ' imported; for example, a file with three catalogs where the user accepts one
                ' gives numImports 1 and shows the message.
                Dim numImports As Integer = 0
                For Each cat In rep.Catalogos
                    If Comun.Box.Question(String.Format("¿Desea importar el catálogo ""{0}""?", cat.Nombre)) Then
                        Catalogos.ImportarCatalogo(cat)
                        numImports += 1
                    End If
                Next
                If numImports <> 0 Then
                    Comun.Box.MensajeInfo("Se ha/n importado/s los catálogos y se han guardado todos los cambios.")
                End If
            End If
        End Sub

#End Region

    End Class
End Namespace
