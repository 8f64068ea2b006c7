' A WPF editor panel for Sydadex SQL text that can show the text translated to SQL Server SQL or
' as a diagram, check it against a connection, and run it in the background. The shared Edit*
' functions build the panel through the private constructor and show it in a window. If the window
' is accepted, they re-read the edited text as a query, an expression or a plain string; otherwise
' they return their input unchanged. Parse failures are not thrown to callers: they are saved in
' the ParsingException field, and Verify and GuardarCambios read that field when ParseSydadexSql
' returns Nothing.
Imports System.Threading.Tasks
Imports ValmeZo
Imports Sydadex.Sql
Imports Sydadex.Sql.Tablas

Namespace Paneles
''' <summary>
''' Selects which form the panel shows; the SQL and Diagram getters only produce content when Vista
''' holds their matching value.
''' </summary>
Public Enum VistasEditorSql
    SydadexSql
    Sql
    Diagram
End Enum

Partial Public Class PanelEditorSydadexSQL
    Inherits PanelBase

    ''' <summary>
    ''' Private, so panels are created only by EditQuery, EditExpression and EditSydadexSql;
    ''' isQueryEditor picks the title and turns on the single-query check in ParseSydadexSql.
    ''' </summary>
    Private Sub New(textoSydadexSql As String, ec As EngineContext, isQueryEditor As Boolean)
        MyBase.New(If(isQueryEditor, Common.Language.Literals.SqlQueryEditor, Common.Language.Literals.SydadexSqlEditor))
        InitializeComponent()
        _IsQueryEditor = isQueryEditor
        Me.SydadexSQL = textoSydadexSql
        Me.EngineContext = ec

        Me.DataContext = New Clon(Me)

        ' The popup menu is attached once here, but its items are rebuilt on every right-click in
        ' OnEditorMouseRightButtonUp.
        DevExpress.Xpf.Bars.BarManager.SetDXContextMenu(SydadexSqlEditor, PopupMenu)

        Me.AcceptIconVisible = False

    End Sub

    Private Sub PanelBase_Loaded(sender As Object, e As System.Windows.RoutedEventArgs)
        ' Each load goes back to the Sydadex text view, whatever view was shown before.
        Me.Vista = VistasEditorSql.SydadexSql
        Me.NotifySomePropertiesMightHaveChanged
    End Sub

    Public Property SydadexSQL As String
        Get
            Return _SydadexSQL
        End Get
        Set(value As String)
            _SydadexSQL = value
        End Set
    End Property

    Public ReadOnly Property SQL As String
        Get
            ' In any other view the getter ends without a Return, so VB gives Nothing and no
            ' parsing is done.
            If Me.Vista = VistasEditorSql.Sql Then Return ParseSydadexSql()
        End Get
    End Property

    ''' <summary>
    ''' Returns SQL Server text, or Nothing on failure. Any exception, including the two
    ''' query-editor checks, is stored rather than raised. For example, query-editor text with two
    ''' statements gives a Count of 2, throws ASingleQueryMustBeUsed, and returns Nothing.
    ''' </summary>
    Private Function ParseSydadexSql() As String
        Try
            Dim d As SqlDialect = SqlDialect.SqlServer
            Dim instrucciones = Me.SydadexSQL.ToInstructions
            If IsQueryEditor Then
                If instrucciones.Count <> 1 Then
                    Throw New SydadexException(Common.Language.Literals.ASingleQueryMustBeUsed)
                End If
                If Not TypeOf instrucciones.Single Is ISydadexConsulta Then
                    Throw New SydadexException(Common.Language.Literals.TheExpressionMustBeAQuery)
                End If
            End If

            Return Me.SydadexSQL.Parse(d)
        Catch ex As Exception
            ParsingException = ex
            Return Nothing
        End Try
    End Function

    Public ReadOnly Property Diagram As IDiagram
        Get
            If Me.Vista = VistasEditorSql.Diagram Then
                Try
                    ' A parse failure is stored, and the getter then falls through to return
                    ' Nothing.
                    Return Me.SydadexSQL.ParseSingleSelect(Nothing, Nothing).Diagram
                Catch ex As Exception
                    ParsingException = ex
                End Try
            End If
            Return Nothing
        End Get
    End Property

    Public Property Vista As VistasEditorSql

    Public Property EngineContext As EngineContext

    Public Property DataTable As DataTable

    Public Property ShowTabs As Boolean

    Public Property Action As ExecuteSydadexSqlCodeAction

    Public Property SelectedTab As Controls.TabsResultEnum

    Public ReadOnly Property IsQueryEditor As Boolean
        Get
            Return _IsQueryEditor
        End Get
    End Property

    Public Property ExecuteCommand As New Comando(AddressOf Execute)

    Public Property VerifyCommand As New Comando(AddressOf Verify)

    ''' <summary>
    ''' Parses first, then asks the connection only if parsing worked. With no connection, a text
    ''' that parses is still reported as correct after the syntax check alone.
    ''' </summary>
    Public Sub Verify()
        Dim codigoSql = ParseSydadexSql()
        Dim ex As Exception = Nothing
        If codigoSql Is Nothing Then
            UserInteraction.Box(Common.Language.Literals.ThereIsASyntaxError, ParsingException)
            ex = ParsingException
        ElseIf Me.EngineContext?.Connection IsNot Nothing Then
            ex = Me.EngineContext.Connection.VerifyQuery(codigoSql)
            If ex IsNot Nothing Then UserInteraction.Box(ex)
        End If
        If ex Is Nothing Then UserInteraction.Box(Common.Language.Literals.TheSQLStatementIsCorrect)
    End Sub

    Private Async Sub Execute()
        ' Running needs a connection; without one the user is warned and nothing runs.
        If Me.EngineContext?.Connection Is Nothing Then
            UserInteraction.BoxWarning(Common.Language.Literals.TheConnectionIsNotDefined)
            Exit Sub
        End If


        Dim selection = Me.SydadexSqlEditor.Selection
        Dim codigo As String = Nothing

        ' If some text is selected, only that selection runs; otherwise the whole text runs.
        If selection.SelectedText.IsNullOrEmpty Then
            codigo = Me.SydadexSQL
        Else
            codigo = selection.SelectedText
        End If

        Dim accion = New ExecuteSydadexSqlCodeAction(codigo, Nothing)

        Try

            ' The run happens on a worker thread so the UI stays responsive; the code after Await
            ' goes back to the captured WPF context to set the bound properties.
            Await Task.Run(Sub()
                               Me.EngineContext.Execute(accion)
                           End Sub)

            Me.SelectedTab=Controls.TabsResultEnum.Result            
        Catch ex As Exception
            ' The exception is not shown here; the Messages tab is selected, and Action is still
            ' assigned below so the tabs can show this run.
            Me.SelectedTab=Controls.TabsResultEnum.Messages
        End Try
        
        Me.Action = accion
        Me.ShowTabs = True

        Me.NotifySomePropertiesMightHaveChanged
    End Sub

    Private ReadOnly PopupMenu As New DevExpress.Xpf.Bars.PopupMenu()

    Protected Sub OnEditorMouseRightButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles SydadexSqlEditor.MouseRightButtonUp
        If Me.EngineContext Is Nothing Then Exit Sub
        ' Takes the word under the cursor. Only dotted names such as schema.table get the three
        ' SELECT items, and the word is pasted straight into each query.
        Dim p = SydadexSqlEditor.ScreenToText(e.GetPosition(Me.SydadexSqlEditor))
        PopupMenu.Items.Clear()
        Dim textoSeleccionado = SydadexSqlEditor.GetTextAt(p)
        If Not textoSeleccionado.IsNullOrEmpty AndAlso textoSeleccionado.Contains(".") Then
            PopupMenu.Items.Add(CrearBarItem(CreateShowTableValuesCommand("SELECT TOP 1000", $"SELECT TOP 1000 * FROM {textoSeleccionado}")))
            PopupMenu.Items.Add(CrearBarItem(CreateShowTableValuesCommand("SELECT", $"SELECT * FROM {textoSeleccionado}")))
            PopupMenu.Items.Add(CrearBarItem(CreateShowTableValuesCommand("SELECT count(*)", $"SELECT count(*) FROM {textoSeleccionado}")))
        End If

    End Sub

    Private Function CreateShowTableValuesCommand(titulo As String, consulta As String) As Comando
        Return New Comando(titulo, Sub()
                                       PanelValores.MostrarNoModal(Me.EngineContext.Connection, consulta)
                                   End Sub)
    End Function

    ''' <summary>
    ''' Saving is refused, with the stored error shown, while the text does not parse.
    ''' </summary>
    Public Overrides Function GuardarCambios() As Boolean
        If ParseSydadexSql() Is Nothing Then
            UserInteraction.Box(ParsingException)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' A null exp opens an empty editor. If accepted, the edited text is parsed as a single select;
    ''' if cancelled, exp is returned.
    ''' </summary>
    Public Shared Function EditQuery(exp As ISydadexConsulta, context As Common.EngineContext) As ISydadexConsulta
        Dim textoSydadexSql = exp?.SydadexSql
        Dim d = New PanelEditorSydadexSQL(textoSydadexSql, context, True)
        If VentanaBase.MostrarVentana(d) Then
            Return d.SydadexSQL.ParseSingleSelect(Nothing, Nothing)
        End If
        Return exp
    End Function

    Public Shared Function EditExpression(exp As IExpression, context As Common.EngineContext) As IExpression
        Dim textoSydadexSql = exp?.SydadexSql
        Dim d = New PanelEditorSydadexSQL(textoSydadexSql, context, False)
        If VentanaBase.MostrarVentana(d) Then
            Return d.SydadexSQL.ToExpression(Nothing)
        End If
        Return exp
    End Function

    Public Shared Function EditSydadexSql(sydadexSql As String, context As Common.EngineContext) As String
        Dim d = New PanelEditorSydadexSQL(sydadexSql, context, False)
        If VentanaBase.MostrarVentana(d) Then
            Return d.SydadexSQL
        End If
        Return sydadexSql
    End Function

    Private _SydadexSQL As String
    ''' <summary>
    ''' Holds the most recent parse failure; a later successful parse does not clear it.
    ''' </summary>
    Private ParsingException As Exception

    Private _IsQueryEditor As Boolean
End Class
End Namespace
