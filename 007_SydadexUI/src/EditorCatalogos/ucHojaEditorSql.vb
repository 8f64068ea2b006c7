' Provides an editor sheet where the user writes BIQL text, which the catalog's UICatalogo turns
' into SQL and can also execute. The SQL, a result grid or error messages appear on navigator
' pages in a lower split panel. VerSQL and Ejecutar follow the same path: clear old output,
' generate SQL from BIQL (the selection or the whole text), collect timings or errors into
' txtMensaje, choose a page, then expand the panel. The BIQL text can also be opened from and
' saved to files. Filename tracks the current file, and Cerrable guards every action that would
' discard unsaved edits.
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Catalogos
Imports Sydadex.UI.Comun
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports ComponentFactory.Krypton.Navigator
Imports System.ComponentModel
Imports Sydadex.BI.Core
Imports System.Text

Namespace EditorCatalogos
    Friend Class ucHojaEditorSql
        Implements ucIHoja

        ''' <summary>
        ''' Catalog whose UI object is cast to UICatalogo for generation and execution; a failed
        ''' cast is caught and reported like any other error.
        ''' </summary>
        Private Catalogo As BI.Catalogos.Catalogo

        Public Sub New(ByVal c As BI.Catalogos.Catalogo)

            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Me.Dock = DockStyle.Fill
            Me.Catalogo = c
            ' Starts with the output panel collapsed and no file, and assigning Nothing through
            ' the Filename setter also hides the status strip and clears txtFilename.
            Me.KryptonSplitContainer1.Panel2Collapsed = True
            Me.KryptonHeader1.Visible = False
            Me.Filename = Nothing

        End Sub

        ''' <summary>
        ''' F5 runs the query and F4 only generates SQL; the key is still passed to the base class,
        ''' so its normal processing and return value are kept.
        ''' </summary>
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = Windows.Forms.Keys.F5 Then
                Me.Ejecutar()
            ElseIf keyData = Windows.Forms.Keys.F4 Then
                Me.VerSQL()
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>
        ''' Setting Nothing unbinds the grid and hides the result page, which both VerSQL and
        ''' Ejecutar do before starting.
        ''' </summary>
        Property Resultado As DataTable
            Get
                Return Me.dgResultado.DataSource
            End Get
            Set(ByVal value As DataTable)
                Me.dgResultado.DataSource = value
                Me.pResultado.Visible = (value IsNot Nothing)
            End Set
        End Property

        Property SQL As String
            Get
                Return Me.synSQL.Text
            End Get
            Set(ByVal value As String)
                Me.synSQL.Text = value
                ' In VB, comparing with vbNullString via = treats Nothing and "" alike, so the SQL
                ' page is hidden for either.
                Me.pSQL.Visible = (Not (value = vbNullString))
            End Set
        End Property

        ''' <summary>
        ''' A non-empty selection wins over the whole text, so the user can generate or run just
        ''' part of the script.
        ''' </summary>
        Function BIQL() As String
            If Me.synBI.Selection.SelectedText = "" Then
                Return Me.synBI.Text
            Else
                Return Me.synBI.Selection.SelectedText
            End If
        End Function

        Private Sub btnVerSQL_Click(sender As System.Object, e As System.EventArgs) Handles btnVerSQL.Click
            Me.VerSQL()

        End Sub

        Private Sub btnEjecutar_Click(sender As System.Object, e As System.EventArgs) Handles btnEjecutar.Click
            Me.Ejecutar()

        End Sub

        Private Sub KryptonNavigator1_CloseAction(sender As Object, e As ComponentFactory.Krypton.Navigator.CloseActionEventArgs) Handles KryptonNavigator1.CloseAction
            Me.KryptonSplitContainer1.Panel2Collapsed = True
        End Sub

        Sub VerSQL()
            Me.Cursor = Cursors.WaitCursor
            Dim t As DateTime = DateTime.Now

            ' The previous result is cleared so a stale grid is not shown next to newly generated
            ' SQL.
            Me.Resultado = Nothing
            Dim msg As New System.Text.StringBuilder

            Try
                Dim uiCatalogo As UICatalogo = CType(Me.Catalogo.UI, UICatalogo)
                Me.SQL = uiCatalogo.GenerateSQL(Me.BIQL)

                msg.AppendLine(String.Format("Sentencia generada correctamente en {0} milisegundos", Math.Round(DateTime.Now.Subtract(t).TotalMilliseconds, 0)))
                Me.KryptonNavigator1.SelectedPage = Me.pSQL

            Catch ex As Exception
                ' On failure the SQL is emptied, which hides its page, and the messages page is
                ' shown instead.
                Me.SQL = String.Empty
                msg.AppendLine(String.Format("{0}: {1}", ex.GetType.ToString, ex.Message))
                msg.AppendLine(String.Format("No se ha podido generar la sentencia SQL. Verifique el código BIQL."))
                Me.KryptonNavigator1.SelectedPage = Me.pMensajes
            End Try

            Me.txtMensaje.Text = msg.ToString
            Me.Cursor = Cursors.Default

            ' The output panel is expanded whether generation succeeded or failed; closing a
            ' navigator page collapses it again.
            Me.KryptonSplitContainer1.Panel2Collapsed = False
        End Sub

        Sub Ejecutar()
            Me.Cursor = Cursors.WaitCursor
            Dim t As DateTime = DateTime.Now

            Me.Resultado = Nothing
            ' SQL is emptied up front so that, if generation throws, no SQL from an earlier run
            ' remains visible.
            Me.SQL = String.Empty
            Dim msg As New System.Text.StringBuilder

            Try
                Dim uiCatalogo As UICatalogo = CType(Me.Catalogo.UI, UICatalogo)

                Me.SQL = uiCatalogo.GenerateSQL(Me.BIQL)
                ' Int truncates the milliseconds here, whereas VerSQL rounds them.
                msg.AppendLine(String.Format("Sentencia generada correctamente en {0} milisegundos", Int(DateTime.Now.Subtract(t).TotalMilliseconds)))

                ' ExecuteBIQL receives the BIQL text again, not the SQL shown above, and the
                ' seconds below are measured from the same start time, so they include generation
                ' (e.g. 40 ms generating plus 2460 ms running shows 2.5 seconds).
                Me.Resultado = uiCatalogo.ExecuteBIQL(Me.BIQL)
                msg.AppendLine(String.Format("Consulta ejecutada en {0} segundos", Math.Round(DateTime.Now.Subtract(t).TotalSeconds, 1)))
                Me.KryptonNavigator1.SelectedPage = Me.pResultado
                ' Line-change colouring in the gutter is reset only after a successful run.
                Me.synBI.Gutter.ResetLineModificatorChangedColor()

            Catch ex As Exception
                ' If generation succeeded but execution failed, the generated SQL stays on its
                ' page next to the error message.
                msg.AppendLine(String.Format("{0}: {1}", ex.GetType.ToString, ex.Message))
                msg.AppendLine(String.Format("No se ha podido ejecutar la sentencia SQL. Verifique el código BIQL."))
                Me.KryptonNavigator1.SelectedPage = Me.pMensajes
            End Try

            Me.txtMensaje.Text = msg.ToString
            Me.Cursor = Cursors.Default
            Me.KryptonSplitContainer1.Panel2Collapsed = False
        End Sub

        Private Sub synBI_DragDrop(sender As Object, e As DragEventArgs) Handles synBI.DragDrop
            ' Only non-folder Objeto items are accepted, and the dropped item's bracketed
            ' identifier replaces the current selection, or is inserted at the caret when nothing
            ' is selected.
            If e.Data.GetDataPresent(GetType(Objeto)) Then
                Dim x As Objeto = e.Data.GetData(GetType(Objeto))
                If Not (x Is Nothing) Then
                    If Not x.EsCarpeta Then
                        Me.synBI.Selection.SelectedText = x.IdentificadorEncorchetado()
                    End If
                End If
            End If
        End Sub

        Private Sub synBI_DragOver(sender As Object, e As DragEventArgs) Handles synBI.DragOver
            ' The effect defaults to None so that any other dragged data is refused; the checks
            ' below mirror those in DragDrop.
            e.Effect = DragDropEffects.None
            If e.Data.GetDataPresent(GetType(Objeto)) Then
                Dim x As Objeto = e.Data.GetData(GetType(Objeto))
                If Not (x Is Nothing) Then
                    If Not x.EsCarpeta Then
                        e.Effect = DragDropEffects.Copy
                    End If
                End If
            End If
        End Sub

        Public Function Titulo() As String Implements ucIHoja.Titulo
            ' Returns the header's heading even though the header is hidden in the constructor.
            Return Me.KryptonHeader1.Values.Heading
        End Function

        Public Function TipoHoja() As TipoHojaCatalogo Implements ucIHoja.TipoHoja
            Return TipoHojaCatalogo.Editor
        End Function

        Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
            If Cerrable() Then Cerrar()
        End Sub

        ''' <summary>
        ''' Returns True when there are no unsaved changes or the user answers No. Answering Yes
        ''' saves first and returns True only if Modified was cleared, so a cancelled Save As dialog
        ''' or a failed write keeps the editor open, as does Cancel.
        ''' </summary>
        Private Function Cerrable() As Boolean
            If Me.synBI.Modified Then
                Dim msg As String
                If Not Me.Filename Is Nothing Then
                    msg = String.Format("¿Desea guardar los cambios de '{0}'?", Me.Filename.Name)
                Else
                    msg = "¿Desea guardar los cambios?"
                End If

                Dim r As System.Windows.Forms.DialogResult = Comun.Box.TriQuestion(msg)
                Select Case r
                    Case Windows.Forms.DialogResult.Cancel
                        Return False
                    Case Windows.Forms.DialogResult.Yes
                        Guardar()
                        If Not Me.synBI.Modified Then
                            Return True
                        Else
                            Return False
                        End If
                End Select
            End If

            Return True
        End Function

        Private Sub Cerrar()
            ' Text is cleared first and the Modified flags afterwards, so the emptied editor
            ' counts as unchanged.
            Me.synBI.Text = ""
            Me.txtMensaje.Text = ""
            Me.synSQL.Text = ""
            Me.Resultado = Nothing
            Me.synSQL.Modified = False
            Me.synBI.Modified = False
            Me.Filename = Nothing
        End Sub

        Private Sub btnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
            If Me.Cerrable Then
                Dim dialog As OpenFileDialog = UIHelpers.OpenFileDialog("etl")

                If dialog.ShowDialog.Equals(Windows.Forms.DialogResult.OK) Then
                    Try
                        ' The editor is cleared before reading, so a failed read leaves it empty
                        ' with no file set.
                        Me.Cerrar()
                        Me.synBI.Text = My.Computer.FileSystem.ReadAllText(dialog.FileName)
                        Me.Filename = New System.IO.FileInfo(dialog.FileName)
                        ' Cleared after loading so that freshly opened text is not treated as an
                        ' unsaved edit.
                        Me.synBI.Modified = False
                    Catch ex As Exception
                        Box.MensajeCritico("Problema al abrir el fichero." & vbCrLf & ex.Message, ex)
                    End Try
                End If
            End If

        End Sub

        ''' <summary>
        ''' Setting the file also shows or hides the status strip and shows the full path, keeping
        ''' the display in step with the current file.
        ''' </summary>
        Public Property Filename As System.IO.FileInfo
            Get
                Return _Filename
            End Get
            Set(value As System.IO.FileInfo)
                _Filename = value
                Me.StatusStrip1.Visible = (value IsNot Nothing)
                If value Is Nothing Then
                    Me.txtFilename.Text = ""
                Else
                    Me.txtFilename.Text = value.FullName
                End If
            End Set
        End Property
        Private _Filename As System.IO.FileInfo

        Private Sub btnGuardar_ButtonClick(sender As Object, e As EventArgs) Handles btnGuardar.ButtonClick
            Me.Guardar()
        End Sub

        Private Sub mnuGuardarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGuardarToolStripMenuItem.Click
            Me.Guardar()
        End Sub

        Private Sub Guardar()
            ' Without a current file, saving falls back to Save As.
            If Me.Filename Is Nothing Then
                Me.GuardarComo()
            Else
                Me.GuardarFichero(Me.Filename)
            End If
        End Sub

        Private Sub GuardarComo()
            Dim dialog As SaveFileDialog = UIHelpers.SaveFileDialog("etl")
            If Not Me.Filename Is Nothing Then
                ' When a file is already set, the dialog starts in its folder with its name
                ' prefilled.
                dialog.InitialDirectory = Me.Filename.Directory.FullName
                dialog.FileName = Me.Filename.Name
            End If

            If dialog.ShowDialog.Equals(Windows.Forms.DialogResult.OK) Then
                Me.GuardarFichero(New System.IO.FileInfo(dialog.FileName))
            End If
        End Sub

        Private Sub GuardarFichero(ByVal fichero As System.IO.FileInfo)
            Try
                ' The append argument is False, so the file is overwritten. Filename and Modified
                ' change only after a successful write, which is what Cerrable checks after
                ' calling Guardar.
                My.Computer.FileSystem.WriteAllText(fichero.FullName, Me.synBI.Text, False)
                Me.Filename = fichero
                Me.synBI.Modified = False
            Catch ex As Exception
                Box.MensajeCritico("Problema al guardar el fichero." & vbCrLf & ex.Message, ex)
            End Try
        End Sub

        Private Sub mnuGuardarComoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuGuardarComoToolStripMenuItem.Click
            Me.GuardarComo()
        End Sub

        ''' <summary>
        ''' Saves the generated SQL to a separate file; it does not touch Filename or the BIQL
        ''' Modified flag.
        ''' </summary>
        Private Sub btnSaveSql_Click(sender As Object, e As EventArgs) Handles btnSaveSql.Click
            Dim dialog As SaveFileDialog = UIHelpers.SaveFileDialog("sql")
            If dialog.ShowDialog.Equals(Windows.Forms.DialogResult.OK) Then
                Try
                    My.Computer.FileSystem.WriteAllText(dialog.FileName, Me.synSQL.Text, False)
                Catch ex As Exception
                    Box.MensajeCritico("Problema al guardar el fichero." & vbCrLf & ex.Message, ex)
                End Try
            End If
        End Sub

        Private Sub synSQL_TextChanged(sender As Object, e As EventArgs) Handles synSQL.TextChanged
            ' Save-SQL and copy are both enabled only while there is SQL text, which is empty
            ' after a failed generation.
            Me.btnSaveSql.Enabled = If(Not String.IsNullOrEmpty(Me.synSQL.Text), ComponentFactory.Krypton.Toolkit.ButtonEnabled.True, ComponentFactory.Krypton.Toolkit.ButtonEnabled.False)
            Me.btnCopiar.Enabled = Me.btnSaveSql.Enabled
        End Sub

        Private Sub synBI_TextChanged(sender As Object, e As EventArgs) Handles synBI.TextChanged
            Me.btnEjecutar.Enabled = Not String.IsNullOrWhiteSpace(Me.synBI.Text)
            Me.btnVerSQL.Enabled = Not String.IsNullOrWhiteSpace(Me.synBI.Text)
            ' Saving stays possible when the text is blank but a loaded file was modified, for
            ' example after deleting all its content.
            Me.btnGuardar.Enabled = (Not String.IsNullOrWhiteSpace(Me.synBI.Text)) Or ((Not Me.Filename Is Nothing) And Me.synBI.Modified)
        End Sub

        Private Sub btnCopiar_Click(sender As Object, e As EventArgs) Handles btnCopiar.Click
            Try
                ' Copies the SQL text to the clipboard; any exception is reported in a message box
                ' rather than rethrown.
                My.Computer.Clipboard.SetText(Me.synSQL.Text)
                Box.MensajeInfo("Código SQL copiado al portapapeles")
            Catch ex As Exception
                Box.MensajeCritico("Problema al copiar en el portapapeles." & vbCrLf & ex.Message, ex)
            End Try
        End Sub
    End Class

End Namespace
