' Connects an Excel add-in to a repository and runs user commands on the queries placed in the
' active workbook. Once Conectar succeeds, each workbook has one MetaHoja entry in DicMetaHojas.
' MetaHoja, Repo and Catalogo read the entry for the active workbook, so they return Nothing until
' that workbook is connected. Most commands first call Conectado, which tries Conectar when no
' repo is linked. They then find the query under the active cell or on the active sheet and pass a
' list to ActualizarConsultas, which can prompt for filter parameters, runs frmActualizarConsultas
' and refreshes the pivot caches. The Try-wrapped commands send exceptions to TratarExcepcion and
' run FinAccionUsuario in Finally, and WorkbookActivate is raised after connection changes and on
' Excel's own activate and close events.
Imports Microsoft.Office.Core
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Excel
Imports Sydadex.BI.Aplicaciones
Imports System.Reflection
Imports System.Windows.Forms
Imports Sydadex.Framework.General

Public Class QuanoRexManager
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses at the end of the class receive Excel's
    ''' WorkbookActivate and WorkbookBeforeClose events.
    ''' </summary>
    Private WithEvents Application As Microsoft.Office.Interop.Excel.Application
    ''' <summary>
    ''' Kept only so AcercaDe can hand the running assembly to FrmAcercaDe.
    ''' </summary>
    Private Assembly As System.Reflection.Assembly
    ''' <summary>
    ''' When True, ActualizarConsultas skips the parameter prompt and passes the flag to
    ''' frmActualizarConsultas.
    ''' </summary>
    Private Silencioso As Boolean
    ''' <summary>
    ''' Holds one MetaHoja per workbook. It is filled by Conectar and emptied by Desconectar or when
    ''' the workbook closes; a workbook that is not in it counts as not connected.
    ''' </summary>
    Private DicMetaHojas As New Generic.Dictionary(Of Microsoft.Office.Interop.Excel.Workbook, MetaHoja)

    Public Sub Init()
    End Sub
    Public Sub New(ByVal App As Microsoft.Office.Interop.Excel.Application, ByVal RunningAssembly As Reflection.Assembly)
        ' The two-argument form always builds a non-silent manager.
        Me.New(App, RunningAssembly, False)
    End Sub
    Public Sub New(ByVal App As Microsoft.Office.Interop.Excel.Application, ByVal RunningAssembly As Reflection.Assembly, ByVal silencio As Boolean)
        ' SetMensajeBox is called on the BoxBI type itself, so each new manager replaces the
        ' message box registered by any earlier one.
        Sydadex.BI.Core.BoxBI.SetMensajeBox(New Sydadex.UI.Comun.MensajeBox)

        Me.Silencioso = silencio
        Application = App
        Assembly = RunningAssembly
    End Sub

    Public Function ServidorWebPredeterminado() As Uri
        Dim s As String = Helpers.DefaultSydadexServer

        ' Falls back to a fixed host whenever the configured value is not a well-formed absolute
        ' URI (for example a relative path), so the New Uri below does not throw on a bad setting.
        If Not Uri.IsWellFormedUriString(s, UriKind.Absolute) Then s = "http://sydadex"

        Return New Uri(s)
    End Function

    Public Function WorkbookActivoConBingoExcel() As Boolean
        Dim Wb = Application.ActiveWorkbook

        If Wb Is Nothing Then
            Return False
        Else
            ' Recognises the workbook by a custom XML part whose root element's BaseName equals
            ' the dsBingoExcel dataset name; a dataset is built inside the Where only to read that
            ' name, and FirstOrDefault stops at the first match.
            Return (From p In Wb.CustomXMLParts.Cast(Of Microsoft.Office.Core.CustomXMLPart)
                    Where p.DocumentElement.BaseName = New dsBingoExcel().DataSetName).FirstOrDefault IsNot Nothing
        End If
    End Function

    Public Function MetaHoja() As MetaHoja
        Dim Wb = Application.ActiveWorkbook

        ' The lookup is keyed by the Workbook object, so switching workbooks in Excel switches
        ' which MetaHoja, Repo and Catalogo are returned.
        If Wb IsNot Nothing AndAlso DicMetaHojas.ContainsKey(Wb) Then
            Return DicMetaHojas(Wb)
        Else
            Return Nothing
        End If
    End Function
    Public Function Repo() As Repo
        ' Returns Nothing for an unconnected workbook; Conectado relies on this as its only
        ' connection test.
        If MetaHoja() Is Nothing Then Return Nothing
        Return MetaHoja.Repo
    End Function

    Public Function Catalogo() As Catalogo
        If MetaHoja() Is Nothing Then Return Nothing
        Return MetaHoja.CatalogoPredeterminado
    End Function

    Public Function Conectado() As Boolean
        ' May show logon or welcome dialogs as a side effect; the result is True only if a repo is
        ' linked to the active workbook afterwards.
        If Repo() Is Nothing Then
            Conectar()
        End If

        Return Repo() IsNot Nothing
    End Function
    Public Sub Desconectar()
        Dim Wb = Application.ActiveWorkbook

        If Wb IsNot Nothing AndAlso DicMetaHojas.ContainsKey(Wb) Then
            If MetaHoja() Is DicMetaHojas(Wb) Then
                ' The session is closed before the entry is removed, and the event is raised
                ' afterwards so listeners see the disconnected state.
                Repo.CerrarSesion()
                DicMetaHojas.Remove(Wb)
                Box.MensajeInfo("Conexión cerrada.")
                RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
            End If
        End If
    End Sub

    Public Sub Conectar()
        ' Obtener el libro activo
        Dim Libro As Microsoft.Office.Interop.Excel.Workbook = Me.Application.ActiveWorkbook
        ' This local Repo shadows the Repo function, so inside Conectar Repo always means the
        ' variable.
        Dim Repo As Repo
        Dim MH As MetaHoja
        Dim u As Uri

        If Libro IsNot Nothing Then
            Repo = Nothing

            ' A marked workbook reconnects using its stored location: the local solution first,
            ' then the stored server URI, then the default server. Any other workbook goes through
            ' the welcome form with the default server.
            If WorkbookActivoConBingoExcel() Then
                ' This MetaHoja is used only to read the stored location; the entry added to
                ' DicMetaHojas below is a separate instance.
                MH = New MetaHoja(Me, Libro)

                If MH.SolucionLocal IsNot Nothing Then
                    Repo = Repo.AbrirRepoLocal(MH.SolucionLocal)
                Else
                    u = MH.SolucionServidor
                    If u Is Nothing Then u = ServidorWebPredeterminado()
                    Repo = FrmLogOn.ConectarServidor(u)
                End If
            Else
                Repo = FrmBienvenidaExcel.Conectar(ServidorWebPredeterminado())
            End If

            If Repo IsNot Nothing Then
                Repo.EsExcel = True
                frmDesktop.InicializarUI(Repo)
                ' If the workbook already has an entry, it is kept and only its Repo is replaced,
                ' so reconnecting never adds a duplicate key.
                If Not DicMetaHojas.ContainsKey(Libro) Then
                    DicMetaHojas.Add(Libro, New MetaHoja(Me, Libro))
                End If

                ' MetaHoja() resolves through Application.ActiveWorkbook, so this assumes the
                ' workbook is still the active one after the dialogs above.
                MetaHoja.Repo = Repo
                MetaHoja.GuardarCambios()

                ' A freshly created repository opens the designer straight away, which calls
                ' Conectado again; that now succeeds because the entry has just been set.
                If Repo.RecienCreado Then
                    Me.AbrirDisenyador()
                End If
            End If
        Else
            Box.MensajeInfo("No hay ningún Libro de Excel abierto")
        End If

        ' Raised on every path, including when no workbook is open or the connection was
        ' cancelled.
        RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Public Sub FinAccionUsuario()
        ' Runs at the end of every wrapped command, even after an exception, so MetaHoja changes
        ' are saved whenever the workbook is connected.
        If MetaHoja IsNot Nothing Then
            MetaHoja.GuardarCambios()
        End If

        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = Application.ActiveSheet

        If sheet IsNot Nothing Then
            ' Reselects the active cell and then its sheet after saving.
            Application.ActiveCell.Select()
            sheet.Select()
        End If
    End Sub
    Public Sub NuevaConsulta()
        Try
            Dim c As ConsultaExcel

            If Conectado() Then
                ' A new query is allowed only when the active cell is not inside an existing one.
                c = ConsultaSeleccionada()

                If c Is Nothing Then
                    ' If the user cancels the catalog selection, Catalogo() stays Nothing and
                    ' nothing is inserted.
                    If Catalogo() Is Nothing Then AbrirCatalogos()

                    If Catalogo() IsNot Nothing Then
                        Dim Q As Consulta = Catalogo.Consultas.NuevaConsulta()

                        ' AndAlso means the object count is read only after the properties dialog
                        ' was confirmed; the query is placed at the active cell only if it has at
                        ' least one object, then refreshed with parameter prompting.
                        If Q.UI.AbrirPropiedades() AndAlso Q.ObjetosConsulta.Hijos.Count <> 0 Then
                            Dim ce As ConsultaExcel = MetaHoja.NuevaConsultaExcel(Q, Application.ActiveCell)

                            Dim Consultas As New List(Of ConsultaExcel) From {ce}
                            ActualizarConsultas(Consultas, True)
                        End If
                    End If
                Else
                    MsgBox("No puede insertar una nueva consulta en esta posición.", MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub AbrirInformesDinamicos()
        If Conectado() Then
            frmDesktop.Abrir(Me.Repo)
        End If
    End Sub
    Public Sub AbrirDisenyador()
        Dim Cat As Catalogo

        If Conectado() Then
            Cat = Me.Catalogo()

            ' The designer check below runs even if this selection is cancelled; CatalogoEditable
            ' returns True when there is no catalog.
            If Cat Is Nothing Then
                AbrirCatalogos()
            End If

            If CatalogoEditable() Then
                Try
                    ' The wait cursor is restored in Finally even if opening the designer throws.
                    Cursor.Current = Cursors.WaitCursor

                    ' Aqui hay que llamar al diseñador...
                    frmDesktop.Abrir(Me.Catalogo)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Else
                Box.MensajeInfo("No tiene permisos para editar este catálogo")
            End If
        End If
    End Sub

    Public Sub AcercaDe()
        ' WORKARROUND PARA ABRIR DESDE VBA:
        ' Pasar como parámetro el Assembly que utiliza
        Dim Frm As New Sydadex.UI.Comun.FrmAcercaDe(Repo, Assembly)

        Frm.ShowDialog()
    End Sub

    Public Sub AbrirCatalogos()
        ' Aqui hay que abrir el formulario que muestra los catálogos disponibles.
        Dim Frm As New Sydadex.UI.Comun.FrmSeleccionar(Repo.Catalogos, TiposBase.Catalogo)
        Dim Cat As ClaseBase

        ' Preselects the current default catalog so the user can confirm it unchanged.
        Frm.ElementoSeleccionado = Me.Catalogo

        If Frm.Abrir("Catálogo", "Seleccione el catálogo con el que desea trabajar.") Then
            Cat = Frm.ElementoSeleccionado

            ' Only an element of type Catalogo replaces the default; any other choice leaves the
            ' default as it was.
            If Cat IsNot Nothing AndAlso Cat.Tipo = TiposBase.Catalogo Then
                MetaHoja.CatalogoPredeterminado = Frm.ElementoSeleccionado
            End If
        End If

        RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Public Sub PropiedadesConexion()
        Dim Inspector As FrmVerConexion = Nothing
        Dim Wb As Microsoft.Office.Interop.Excel.Workbook
        Dim MH As MetaHoja

        ' When connected, this shows the live connection. Otherwise it edits the location stored
        ' in the active workbook without connecting.
        If Repo IsNot Nothing Then
            ' Ya estamos conectados
            Inspector = FrmVerConexion.VerConexion(Repo, Catalogo)
        Else
            Wb = Me.Application.ActiveWorkbook

            If Wb IsNot Nothing Then
                MH = New MetaHoja(Me, Wb)
                ' And evaluates both operands; the default server is filled in only when neither a
                ' local solution nor a server is stored.
                If MH.SolucionLocal Is Nothing And MH.SolucionServidor Is Nothing Then
                    MH.SolucionServidor = ServidorWebPredeterminado()
                End If

                Inspector = FrmVerConexion.VerConexion(MH.SolucionServidor, MH.SolucionLocal)

                If Inspector IsNot Nothing Then
                    ' If the inspector returns both, the server URI wins and the local file is
                    ' ignored.
                    If Inspector.Uri IsNot Nothing Then
                        MH.SolucionServidor = Inspector.Uri
                    ElseIf Inspector.FileInfo IsNot Nothing Then
                        MH.SolucionLocal = Inspector.FileInfo
                    End If
                    MH.GuardarCambios()
                End If
            End If
        End If

        If Inspector IsNot Nothing AndAlso Inspector.Catalogo IsNot Nothing Then
            MetaHoja.CatalogoPredeterminado = Inspector.Catalogo
        End If

        RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Public Sub ActualizarConsultas(ByVal Lista As Generic.List(Of ConsultaExcel), ByVal PreguntarParametros As Boolean)
        Dim Cancelado As Boolean = False
        Dim Filtros As IEnumerable(Of BI.Consultas.FiltroConsulta)

        ' Entries without a Consulta are removed in place from the list that was passed in, so the
        ' Count check below sees only runnable queries.
        Lista.RemoveAll(Function(e) e.Consulta Is Nothing)

        If Lista.Count <> 0 Then
            Cancelado = False

            ' Primero veo si hay que "elegir" valores en los filtros con parámetro
            If PreguntarParametros And Not Silencioso Then
                ' Gathers the parameter filters of every listed query, so the user answers them
                ' all in one prompt.
                Filtros = Lista.SelectMany(Function(c) c.FiltrosConParametros)

                If Filtros.Count <> 0 Then
                    ' If the user cancels the parameter prompt, Cancelado becomes True and no
                    ' query is refreshed.
                    If Seleccionador.PreguntarFiltrosDinamicos(Filtros) Then
                        ' After the user confirms, each query that has parameter filters is saved
                        ' before the refresh runs.
                        For Each ce As ConsultaExcel In Lista
                            If ce.Consulta.TieneFiltrosConParametros Then
                                ce.Guardar()
                            End If
                        Next
                    Else
                        Cancelado = True
                    End If
                End If
            End If

            If Not Cancelado Then
                Dim Tareas As New Generic.List(Of TareaBase)
                Dim frm As New frmActualizarConsultas(Lista, Silencioso)

                ' Runs the refresh of the listed queries; the pivot caches are refreshed only
                ' after it returns.
                frm.Ejecutar()

                ' Actualizar las pivot tables
                ActualizarPivots()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the overload without parameters, an empty workbook raises an exception here, which
    ''' TratarExcepcion reports as an unexpected error.
    ''' </summary>
    Public Sub ActualizarLibro(ByVal servidor As String)
        Dim Consultas As Generic.List(Of ConsultaExcel)

        Try
            If Conectado() Then
                Consultas = MetaHoja.ConsultasExcel

                If Consultas.Count = 0 Then
                    Throw New ApplicationException("Este libro no tiene ninguna consulta Bingo.")
                Else
                    ActualizarConsultas(Consultas, True)
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Public Sub ActualizarLibro()
        Dim Consultas As Generic.List(Of ConsultaExcel)

        Try
            If Conectado() Then
                Consultas = MetaHoja.ConsultasExcel

                If Consultas.Count = 0 Then
                    MsgBox("Este libro no tiene ninguna consulta Bingo.", MsgBoxStyle.Information, "Actualizar consultas")
                Else
                    ActualizarConsultas(Consultas, True)
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Public Sub ActualizarHoja()
        Dim Consultas As Generic.List(Of ConsultaExcel)

        Try
            If Conectado() Then
                ' Holding Ctrl widens the refresh from the active sheet to the whole workbook.
                If My.Computer.Keyboard.CtrlKeyDown Then
                    Consultas = MetaHoja.ConsultasExcel
                    If Consultas.Count = 0 Then
                        MsgBox("Este libro no tiene ninguna consulta Bingo.", MsgBoxStyle.Information, "Actualizar consultas")
                    Else
                        ActualizarConsultas(Consultas, True)
                    End If
                Else
                    Consultas = ConsultasExcelHoja()

                    ' If the sheet has no queries, the user is asked before the whole workbook is
                    ' refreshed; answering No does nothing.
                    If Consultas.Count = 0 Then
                        Consultas = MetaHoja.ConsultasExcel

                        If Consultas.Count = 0 Then
                            MsgBox("Este libro no tiene ninguna consulta Bingo.", MsgBoxStyle.Information, "Actualizar consultas")
                        Else
                            If MsgBox("Esta hoja no tiene ninguna consulta Bingo. ¿Desea actualizar todas las consultas del libro?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "Actualizar consultas") = MsgBoxResult.Yes Then
                                ActualizarConsultas(Consultas, True)
                            End If
                        End If
                    Else
                        ActualizarConsultas(Consultas, True)
                    End If
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Public Sub ModificarConsulta()
        Try
            Dim ce As ConsultaExcel

            If Conectado() Then
                ce = ConsultaSeleccionada()

                If ce Is Nothing Then
                    MsgBox("No está situado en ninguna consulta.", MsgBoxStyle.Critical)
                Else
                    ' The query is refreshed only when ModificarConsulta returns True.
                    If ce.ModificarConsulta() Then
                        Dim Consultas As New List(Of ConsultaExcel) From {ce}
                        ActualizarConsultas(Consultas, True)
                    End If
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Public Sub ConfigurarAcciones()
        Dim ce As ConsultaExcel

        Try
            If Conectado() Then
                ce = ConsultaSeleccionada()

                If ce Is Nothing Then
                    MsgBox("No está situado en ninguna consulta.", MsgBoxStyle.Critical)
                Else
                    ' Opens the action editor for the query under the active cell.
                    FrmBasico.Abrir(New ucAccion(ce))
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub VerHistorialConsultas()
        Try
            If Conectado() Then
                ' Shows the queries that have run so far, as recorded in the workbook's MetaHoja.
                Seleccionador.VerTareasQuery(MetaHoja.ConsultasEjecutadas)
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub AdministrarPlanificaciones()
        Try
            Conectado()
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub VerHistorialAcciones()
        Try
            If Conectado() Then
                ' Shows the actions that have run so far, as recorded in the workbook's MetaHoja.
                Seleccionador.VerTareasAccion(MetaHoja.AccionesEjecutadas)
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Public Sub DeshacerCambios()
        Dim ce As ConsultaExcel

        Try
            If Conectado() Then
                ce = ConsultaSeleccionada()

                If ce Is Nothing Then
                    MsgBox("No está situado en ninguna consulta.", MsgBoxStyle.Critical)
                Else
                    ce.DeshacerCambios()
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub ResaltarCambios()
        Dim ce As ConsultaExcel

        Try
            If Conectado() Then
                ce = ConsultaSeleccionada()

                If ce Is Nothing Then
                    MsgBox("No está situado en ninguna consulta.", MsgBoxStyle.Critical)
                Else
                    ce.ResaltarCambios()
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub

    Public Sub EjecutarAcciones()
        Dim ce As ConsultaExcel

        Try
            If Conectado() Then
                ce = ConsultaSeleccionada()

                If ce Is Nothing Then
                    MsgBox("No está situado en ninguna consulta.", MsgBoxStyle.Critical)
                Else
                    If ce.EjecutarAcciones() Then
                        Dim Consultas As New List(Of ConsultaExcel)

                        ' ActualizacionDespues sets the refresh scope after the actions run. Any
                        ' other value leaves the list empty, and ActualizarConsultas then does
                        ' nothing.
                        If ce.ActualizacionDespues = TipoActualizacionDespues.Todo Then
                            Consultas.AddRange(MetaHoja.ConsultasExcel)
                        ElseIf ce.ActualizacionDespues = TipoActualizacionDespues.Consulta Then
                            Consultas.Add(ce)
                        ElseIf ce.ActualizacionDespues = TipoActualizacionDespues.Hoja Then
                            Consultas.AddRange(ConsultasExcelHoja)
                        End If

                        ' Passes False, so no parameter prompt appears after actions run.
                        ActualizarConsultas(Consultas, False)

                    End If
                End If
            End If
        Catch ex As Exception
            TratarExcepcion(ex)
        Finally
            FinAccionUsuario()
        End Try
    End Sub
    Private Sub ActualizarPivots()
        Dim Wb As Microsoft.Office.Interop.Excel.Workbook = Me.Application.ActiveWorkbook

        ' Refreshes every pivot cache in the active workbook, whether or not it is fed by a query.
        For Each p As Microsoft.Office.Interop.Excel.PivotCache In Wb.PivotCaches
            p.Refresh()
        Next
    End Sub

    Private Function ConsultaSeleccionada() As ConsultaExcel
        ' Obtengo la consulta sobre la que estoy parado actualmente
        ' (si es que existe)
        Return (From c In MetaHoja.ConsultasExcel
                Where c.ContieneCelda(Application.ActiveCell)).SingleOrDefault()
    End Function

    Private Function ConsultasExcelHoja() As Generic.List(Of ConsultaExcel)
        ' Sheets are compared by reference with Is, so only queries whose range is on the active
        ' sheet object are kept.
        Return (From ce In MetaHoja.ConsultasExcel
                Where ce.Rango.Worksheet Is Application.ActiveSheet).ToList
    End Function

    Private Sub TratarExcepcion(ByVal ex As Exception)
        ' Shows a fixed heading followed by the exception message; nothing is rethrown, so the
        ' command just ends.
        MsgBox("Ha ocurrido un error inesperado durante la ejecución de esta acción." + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Error inesperado")
    End Sub

    ''' <summary>
    ''' Raised with empty arguments, so listeners must re-read MetaHoja, Repo or Catalogo to learn
    ''' the new state.
    ''' </summary>
    Public Event WorkbookActivate As EventHandler(Of SydadexEmptyEventArgs)


    Private Sub Application_WorkbookActivate(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook) Handles Application.WorkbookActivate
        RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The session is closed and the entry dropped before the workbook goes away; Cancel is never
    ''' set, so the close always proceeds.
    ''' </summary>
    Private Sub Application_WorkbookBeforeClose(ByVal Wb As Microsoft.Office.Interop.Excel.Workbook, ByRef Cancel As Boolean) Handles Application.WorkbookBeforeClose
        If Wb IsNot Nothing AndAlso DicMetaHojas.ContainsKey(Wb) Then
            DicMetaHojas(Wb).Repo.CerrarSesion()
            DicMetaHojas.Remove(Wb)
        End If
        RaiseEvent WorkbookActivate(Me, SydadexEmptyEventArgs.Empty)
    End Sub

    Public Function CatalogoEditable() As Boolean
        ' A workbook without the marker is never editable, even when a catalog is set.
        If Not WorkbookActivoConBingoExcel() Then
            Return False
        ElseIf Catalogo() Is Nothing Then
            ' Permitir conectarse a un catálogo desierto sin estar conectado
            Return True
        Else
            ' And evaluates both sides; the result is True only when the catalog profile is
            ' ControlTotal and the repo reports SoyDisenador.
            Return Catalogo.Perfil = PerfilesPredeterminados.ControlTotal And Repo.SoyDisenador
        End If
    End Function

End Class
