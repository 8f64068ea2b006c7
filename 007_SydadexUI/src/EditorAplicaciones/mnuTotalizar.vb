' Builds the subtotal menu. Subtotals work on the query's first dimension column. Choosing a
' dimension puts it in that column and keeps the column's previous object as a hierarchy in
' JerarquiasConsulta. "Eliminar total" reverses this by restoring the object from the first
' hierarchy and deleting that hierarchy.
Imports TreeGridView.Modelo
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.EditorAplicaciones

Namespace EditorAplicaciones
''' <summary>
''' Menú contextual para añadir un elemento a la consulta
''' </summary>
''' <remarks></remarks>
Class mnuTotalizar
    Inherits mnuDinamico


    Sub New(ByVal uc As ucDataGridColumn)
        MyBase.New(uc)
        TituloFormularioSeleccionar = "Seleccione el objeto que quiere utilizar para crear subtotales."
    End Sub

    ''' <summary>
    ''' Devuelve la primera dimensión que aparece en la consulta
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function PrimeraDimension() As ObjetoConsulta
        ' Each sibling is cast to ObjetoConsulta. Columns without an object, or whose object is
        ' not a dimension, are skipped, and the result is Nothing when none qualifies.
        Return ObjetoConsulta.Hermanos.Select(Function(oc) CType(oc, ObjetoConsulta)).Where(Function(oc) oc.Objeto IsNot Nothing AndAlso oc.Objeto.EsDimension).FirstOrDefault
    End Function

    Dim WithEvents mnuEliminarTotal As ToolStripMenuItem

    Public Overrides Sub CargarSubmenus()
        ' The remove item appears only when the clicked column already has hierarchies.
        If ObjetoConsulta.JerarquiasConsulta.TieneHijos Then
            mnuEliminarTotal = New ToolStripMenuItem("Eliminar total")
            mnuPadre.DropDownItems.Add(mnuEliminarTotal)
            mnuPadre.DropDownItems.Add(New ToolStripSeparator)
        End If
        mnuPadre.DropDownItems.Add(mnuSeleccionar)
        If ObjetoConsulta.Objeto IsNot Nothing Then
            mnuPadre.DropDownItems.Add(New ToolStripSeparator)
            Dim actual As Objeto = ObjetoConsulta.Objeto
            With actual
                Dim objs As IEnumerable(Of Objeto)
                If .ObjetoPadre IsNot Nothing Then
                    objs = .ObjetoPadre.SubObjetos
                Else
                    objs = .Objetos.SubObjetos
                End If
                For Each o As Objeto In objs
                    ' Only visible sibling dimensions are listed, and only when the current object
                    ' is itself a dimension.
                    If Not o.Oculto AndAlso (o.EsDimension And .EsDimension()) Then
                        Dim mnu As New ToolStripMenuItem(o.Nombre)
                        mnu.Checked = o Is actual
                        mnu.Tag = o
                        mnu.Image = o.Ico16
                        mnuPadre.DropDownItems.Add(mnu)
                        AddHandler mnu.Click, AddressOf Objeto_Click
                    End If

                Next
            End With

        End If


        mnuPadre.DropDownItems.Add(New ToolStripSeparator)

        CargarCatalogoSinIndicadores()
    End Sub
    Protected Overrides Sub ObjetoSeleccionado(o As Objeto)
        ' Works on the first dimension column, which need not be the clicked one. Example: with
        ' columns Region, Sales, Product, choosing City sets the Region column to City and stores
        ' Region as its hierarchy. A later choice of Country replaces City but keeps Region
        ' stored, because a hierarchy already exists.
        Dim oc As ObjetoConsulta = PrimeraDimension()
        If oc IsNot Nothing AndAlso o IsNot oc.Objeto AndAlso Not o.EsFiltro Then
            Dim ob As Objeto = oc.Objeto
            oc.Objeto = o
            If Not oc.JerarquiasConsulta.TieneHijos Then
                oc.JerarquiasConsulta.NuevaJerarquia(ob)
            End If
            HideContextMenu()
            ActualizarEstructura()
        End If
    End Sub

    Private Sub mnuEliminarTotal_Click(sender As Object, e As EventArgs) Handles mnuEliminarTotal.Click
        ' Continuing the example, the column goes back to Region and that hierarchy is deleted.
        ' The object is read from the hierarchy before the hierarchy is removed. Nothing happens
        ' when the first dimension column has no hierarchy.
        Dim oc As ObjetoConsulta = PrimeraDimension()
        If oc IsNot Nothing AndAlso oc.JerarquiasConsulta().FirstOrDefault IsNot Nothing Then
            oc.Objeto = oc.JerarquiasConsulta().FirstOrDefault.Objeto
            oc.JerarquiasConsulta().First.EliminaElemento()
            ActualizarEstructura()
        End If
    End Sub
End Class
End Namespace
