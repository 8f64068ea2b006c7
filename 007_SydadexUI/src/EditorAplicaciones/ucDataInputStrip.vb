Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Consultas
Imports Sydadex.Framework.General
Imports Sydadex.UI.Analysis
Imports Sydadex.UI.Comun

Namespace EditorAplicaciones
    ''' <summary>
    ''' A menu strip with a single save button that runs the data-input actions configured on the
    ''' panel held by the ucPanelBase it is given. Clicking the button turns the panel's actions and
    ''' the changed rows of its table into TareaAccion tasks, runs them in order and gathers the
    ''' failed ones in ListaErrores. Tasks whose row was saved have that row's changes accepted. The
    ''' click handler then either raises CambiosGuardados or reports the first error and the error
    ''' count. ActualizarTexto keeps the strip's visibility and the button caption in step with the
    ''' panel settings and must run after ucPanelBase is assigned.
    ''' </summary>
    Friend Class ucDataInputStrip
        Inherits MenuStrip

#Region " Eventos "
        Friend Event CambiosGuardados(ByVal sender As Object)
#End Region

#Region " Variables Privadas "

        ''' <summary>
        ''' Declared WithEvents so that btnGuardar_Click can attach to its Click through the Handles
        ''' clause.
        ''' </summary>
        Private WithEvents btnGuardar As New ToolStripButton
        Private ucPanelBase As ucPanelBase
        ''' <summary>
        ''' Rebuilt on every call to EjecutarAcciones and read by the click handler once that call
        ''' returns, so it stays Nothing until the first run.
        ''' </summary>
        Private ListaErrores As List(Of TareaAccion)
#End Region

#Region " Constructores y destructores "

        Public Sub New(ByVal pb As ucPanelBase)
            MyBase.New()

            ucPanelBase = pb

            btnGuardar.Alignment = ToolStripItemAlignment.Left
            btnGuardar.Image = Graficos.IcoToBitmap(recAplicacion.IcoGuardar, 16)
            btnGuardar.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Items.Add(btnGuardar)

            ActualizarTexto()
        End Sub

#End Region

#Region " Propiedades y métodos privados "

        Public Sub ActualizarTexto()
            Dim Panel As Panel = ucPanelBase.PanelBase

            Me.Visible = Panel.PermitirDataInput
            ' A caption that is blank or only spaces falls back to the default text. For example,
            ' "  " gives "Guardar cambios", while "Enviar" is shown as it is.
            btnGuardar.Text = If(Panel.TextoAccion.Trim = "", "Guardar cambios", Panel.TextoAccion)
        End Sub

        Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
            If Not ucPanelBase.EjecutadoOK Then
                Box.MensajeInfo("No hay acciones pendientes de ejecución.")
                Return
            End If

            ' FindForm returns Nothing when the strip is not placed on a form, so the cursor
            ' changes are guarded.
            Dim frm As Form = Me.FindForm
            If Not frm Is Nothing Then
                frm.Cursor = Cursors.WaitCursor
            End If

            EjecutarAcciones()

            If Not frm Is Nothing Then
                frm.Cursor = Cursors.Default
            End If

            If ListaErrores.Count = 0 Then
                RaiseEvent CambiosGuardados(Me)
            Else
                Dim sb As New System.Text.StringBuilder
                ' Only the first failed task's result is shown. For example, with 3 failures the
                ' extra line points to the action history with the count 3.
                sb.AppendLine("Ha ocurrido un problema: " & ListaErrores.First.Resultado)
                If ListaErrores.Count > 1 Then
                    sb.AppendLine()
                    sb.AppendLine(StringUtils.Format("Consulte el historial de acciones para ver los problemas adicionales ({0} errores).", ListaErrores.Count))
                End If
                Box.MensajeCritico(sb.ToString)
            End If
        End Sub

#End Region

#Region " Métodos internos "

        Friend Function EjecutarAcciones() As Boolean
            ListaErrores = New List(Of TareaAccion)

            Dim Panel As Panel = ucPanelBase.PanelBase
            ' Actions with no Accion are dropped, since NuevaTarea reads codes from it.
            Dim AccionesActualizacion As List(Of AccionPanel) = Panel.AccionesPanel.Where(Function(a) Not a.Accion Is Nothing).ToList
            'Un registro por cada cambio en la consulta principal
            Dim ListaAcciones As List(Of TareaAccion) = AccionesActualizacion.Where(Function(a) a.TipoAccion = TiposAccionPanel.Accion).Select(Function(a) NuevaTarea(a)).ToList

            ' Added, Modified and Deleted rows all count as changed. For example, 2 changed rows
            ' and 3 Preaccion actions give 6 row-bound tasks, placed after the Accion tasks and
            ' grouped row by row.
            ucPanelBase.Tabla.Rows.Cast(Of Object).Where(Function(r) r.RowState <> DataRowState.Unchanged) _
                .ToList.ForEach(Sub(r)
                                    'Generamos acciones Antes
                                    ListaAcciones.AddRange(AccionesActualizacion.Where(Function(a) a.TipoAccion = TiposAccionPanel.Preaccion).Select(Function(a) NuevaTarea(a, r)).ToList)
                                End Sub)
            ' Posaccion tasks have no row, so they run once after all per-row tasks.
            ListaAcciones.AddRange(AccionesActualizacion.Where(Function(a) a.TipoAccion = TiposAccionPanel.Posaccion).Select(Function(a) NuevaTarea(a)).ToList)

            If ListaAcciones.Count = 0 Then
                Box.MensajeCritico("Esta consulta no tiene ninguna acción pendiente de ejecutar.")
            Else
                ' Each task's parameters were fixed when NuevaTarea built it, so rows accepted by
                ' earlier tasks do not change the values sent by later ones.
                For Each Tarea As TareaAccion In ListaAcciones
                    Tarea.Ejecutar(Nothing)
                    If Tarea.EsError Then
                        ListaErrores.Add(Tarea)
                    ElseIf Not Tarea.DataRow Is Nothing Then
                        ' Failed rows keep their pending state, so the next save builds tasks for
                        ' them again.
                        Tarea.DataRow.AcceptChanges()
                    End If
                Next

                ' AnularLov is called on every object of the main query after the tasks run, even
                ' when some tasks failed.
                For Each ob As ObjetoConsulta In ucPanelBase.PanelBase.ConsultaPrincipal.ObjetosConsulta
                    ob.AnularLov()
                Next

                If ListaErrores.Count = 0 AndAlso ucPanelBase.PanelBase.MostrarMensajeAccion Then
                    Box.MensajeInfo(ucPanelBase.PanelBase.MensajeAccion)
                End If
            End If

            Return False
        End Function

        Private Function NuevaTarea(ByVal a As AccionPanel) As TareaAccion
            Return NuevaTarea(a, Nothing)
        End Function

        Private Function NuevaTarea(ByVal a As AccionPanel, ByVal r As DataRow) As TareaAccion
            Dim Tarea As TareaAccion
            ' Rows that are not deleted are read at their current values.
            Dim vOriginal = DataRowVersion.Current

            If r Is Nothing Then
                Tarea = New TareaAccion(a.Accion, a.Accion.Codigo)
            ElseIf r.RowState = DataRowState.Added Then
                Tarea = New TareaAccion(a.Accion, a.Accion.CodigoInsert)
            ElseIf r.RowState = DataRowState.Deleted Then
                Tarea = New TareaAccion(a.Accion, a.Accion.CodigoDelete)
                ' In ADO.NET a deleted row has no Current version, so its values must be read from
                ' Original.
                vOriginal = DataRowVersion.Original
            Else
                Tarea = New TareaAccion(a.Accion, a.Accion.Codigo)
            End If
            Tarea.DataRow = r

            ' The task joins the panel's action history as soon as it is built, before it runs.
            ucPanelBase.AccionesEjecutadas.Add(Tarea)

            For Each oParametro As ParametroAccionPanel In a.ParametrosAccionPanel
                Dim mValor As String = ""
                If oParametro.EsConstante Then
                    mValor = oParametro.ValorConstante

                ElseIf Not r Is Nothing And Not oParametro.ObjetoConsulta Is Nothing Then
                    Dim OriginalValue As Object = Nothing
                    If oParametro.ObjetoConsulta.Consulta Is ucPanelBase.PanelBase.ConsultaPrincipal Then
                        OriginalValue = r(oParametro.ObjetoConsulta.CampoAlias, vOriginal)
                        'Si este objeto es un select y la integridad de datos se basa en PK, hay que convertir el nombre a PK
                        If oParametro.ObjetoConsulta.TipoDataInput = TiposDataInput.LovObjetoPk Then
                            ' For LovObjetoPk objects, the value shown in the row is turned into
                            ' its primary key.
                            OriginalValue = oParametro.ObjetoConsulta.ObtenerPK(OriginalValue)
                        End If
                    Else
                        Dim c As Control = ucPanelBase.Workspace.BuscarUcPanelBase(oParametro.ObjetoConsulta.Consulta.Consultas.PanelPadre)
                        ' The type must be exactly ucPanelBase, so derived panel types yield no
                        ' value.
                        If c.GetType Is GetType(ucPanelBase) Then
                            Dim ucPadre As ucPanelBase = c
                            ' A value is taken only when the parent panel has exactly one selected
                            ' row. Zero or several selected rows leave the parameter as NULL.
                            If ucPadre.Query.NumFilasSeleccionadas = 1 Then
                                OriginalValue = ucPadre.Query.TablaElementosSeleccionados.Rows(0)(oParametro.ObjetoConsulta.CampoAlias, DataRowVersion.Current)
                            End If
                        End If
                    End If

                    ' A missing value and a database null both become the SQL text NULL.
                    If OriginalValue Is Nothing Or OriginalValue Is DBNull.Value Then
                        mValor = "NULL"
                    Else
                        If Not a.Catalogo Is Nothing AndAlso Not oParametro.ParametroAccion Is Nothing Then
                            ' When both a catalogue and a typed parameter exist, the value is
                            ' formatted as SQL for the parameter's data type.
                            mValor = a.Catalogo.ValorSQL(OriginalValue, oParametro.ParametroAccion.TipoDato)
                        Else
                            ' With no catalogue or no typed parameter, the raw value is converted
                            ' to a string as it is.
                            mValor = OriginalValue
                        End If
                    End If
                End If
                Tarea.EstablecerParametro(oParametro.Nombre, mValor)
            Next

            Return Tarea
        End Function

#End Region

    End Class
End Namespace
