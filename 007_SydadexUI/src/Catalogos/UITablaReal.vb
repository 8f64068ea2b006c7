' UITablaReal attaches catalog actions to a TablaReal: refresh, import, open properties, delete
' and view structure. It can hold several imported aliases (TablasImportadas), so the properties
' and delete actions work only when exactly one alias exists and show a message for zero or
' several. Importar makes the import decision: it imports directly when no alias exists, asks
' before adding another alias, and when there is one alias and the user declines, it returns that
' alias instead of Nothing. UICampoReal exposes only the structure view for a CampoReal.
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Recursos

Namespace Catalogos

    <AttMetaClase(TiposBase.TablaReal)>
    Friend Class UITablaReal
        Inherits UIBase

        Sub New(ByVal miBase As TablaReal)
            MyBase.New(miBase)
            AutoAcciones.EstablecerIcono16(AddressOf EliminarTablaImportada, Repo.IcoEliminar16)
            AutoAcciones.EstablecerIcono16(AddressOf Actualizar, Catalogo.IcoActualizar16)
            ' Importar reads CatalogoPadre.Tablas, so the import action is hidden when the table
            ' has no parent catalog.
            If TablaReal.CatalogoPadre Is Nothing Then
                AutoAcciones.OcultarAccion(AddressOf ImportarTabla)
            End If
        End Sub

        Public Function TablaReal() As TablaReal
            Return Base
        End Function

        <Accion("Actualizar", 1)>
        Sub Actualizar()
            TablaReal.OlvidarCampos()
        End Sub

        <Accion("Importar tabla", 2)>
        Sub ImportarTabla()
            Dim tis = TablaReal.TablasImportadas()
            Dim existente As Tabla = Nothing
            ' existente is set only when exactly one alias exists, because that is the one case in
            ' which Importar returns an existing table. For example, if the user declines a new
            ' alias, t is existente and no message is shown; if the user accepts, t is a new table
            ' and the message is shown.
            If tis.Count = 1 Then existente = tis.First
            Dim t = Importar()
            If Not t Is Nothing AndAlso Not t Is existente Then
                Box.MensajeInfo("Se ha importado la tabla " & t.NombreAlias & ".")
            End If
        End Sub

        <Accion("Propiedades", 3)>
        Sub Propiedades()
            Dim tis = TablaReal.TablasImportadas()
            ' Branches on the alias count: zero means nothing to open, one opens that alias, and
            ' several are ambiguous.
            If tis.Count = 0 Then
                Box.MensajeInfo("Esta tabla no está importada. Para ver o modificar sus propiedades, primero se debe " &
                                "importar la tabla al catálogo.")
            ElseIf tis.Count = 1 Then
                tis.First.UI.AbrirPropiedades()
            Else
                Box.MensajeInfo("Esta tabla se ha importado varias veces. Para ver o modificar las propiedades de " &
                                "alguno de los alias vaya a 'Tablas importadas'")
            End If
        End Sub

        <Accion("Eliminar", 4)>
        Sub EliminarTablaImportada()
            Dim tis = TablaReal.TablasImportadas()
            If tis.Count = 0 Then
                Box.MensajeInfo("Esta tabla no está importada. No es necesario eliminarla del catálogo.")
            ElseIf tis.Count = 1 Then
                ' The cast assumes an imported table's UI is a UITabla; if it is not, CType throws
                ' InvalidCastException.
                CType(tis.First.UI, UITabla).EliminaElemento()
            Else
                Box.MensajeInfo("Esta tabla se ha importado varias veces. Vaya a 'Tablas importadas' para elimnar alguno " &
                                "de los alias.")
            End If
        End Sub

        <Accion("Ver estructura", 5)>
        Sub VerEstructura()
            AbrePropiedades()
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmTablaReal(TablaReal)
        End Function

        Function Importar() As Tabla
            Dim tp = TablaReal.CatalogoPadre.Tablas
            ' The check covers a parent catalog whose Tablas is Nothing, but not a missing parent
            ' catalog, which the constructor handles by hiding the import action.
            If Not tp Is Nothing Then
                Dim tis = TablaReal.TablasImportadas
                If tis.Count = 0 Then
                    Return tp.ImportarTabla(TablaReal)
                ElseIf tis.Count > 1 Then
                    ' With several aliases already present, declining cancels the import and
                    ' returns Nothing, because there is no single alias to fall back to.
                    If Box.Question("Está tabla ya está importada varias veces en el catálogo. ¿Desea crear un nuevo " &
                                    "alias de esta tabla?") Then
                        Return tp.ImportarTabla(TablaReal)
                    Else
                        Box.MensajeInfo("Importación cancelada.")
                        Return Nothing
                    End If
                Else
                    If Box.Question("Está tabla ya está importada en el catálogo. ¿Desea crear un nuevo alias de esta tabla?") Then
                        Return tp.ImportarTabla(TablaReal)
                    Else
                        ' Declining a second alias returns the existing one, so ImportarTabla can
                        ' tell this case apart by identity.
                        Return tis.First
                    End If
                End If
            Else
                Box.MensajeInfo("Debe seleccionar un catálogo para realizar la importación.")
                Return Nothing
            End If
        End Function

    End Class

    ''' <summary>
    ''' Wraps a CampoReal, and its only action opens the structure view through FrmCampoReal.
    ''' </summary>
    <AttMetaClase(TiposBase.CampoReal)>
    Friend Class UICampoReal
        Inherits UIBase

        Sub New(ByVal miBase As CampoReal)
            MyBase.New(miBase)
        End Sub

        Public Function CampoReal() As CampoReal
            Return Base
        End Function

        <Accion("Ver estructura", 1)>
        Sub VerEstructura()
            AbrePropiedades()
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmCampoReal(CampoReal)
        End Function

    End Class

End Namespace
