''' <summary>
''' Describes an engine context that is itself a string-keyed dictionary of expressions, and that
''' also carries the connection, catalog, files, directories, credentials and service keys a run
''' uses. Variables come in through the AddVariable and AddVariables overloads or through
''' StackAndExecute, which pairs them with an action. ApplyValues and Simplify work on queries and
''' expressions, and Execute takes the script as a string. Read-only counters report evaluations,
''' queries and their times, and FillWith takes its input from another context.
''' </summary>
Public Interface IEngineContext
    Inherits ISydadexDictionary(Of String, IExpression)
    ''' <summary>
    ''' Spelled Algorythm. Renaming it breaks every implementation of this contract.
    ''' </summary>
    Property Algorythm As String

    Property EtlOptions As IEtlOptions
    Property Replacements As List(Of Replacement)
    Function AllReplacements() As IEnumerable(Of Replacement)
    Property Connection As IDataSource
    Property Catalog As ICatalog
    Property CatalogFile As IFileLocation
    Property DownloadsDirectory As IO.DirectoryInfo
    Property NetworkCredentials As IEnumerable(Of HostNetworkCredentials)
    Property Proxy As INetworkProxy
    Property BakDirectory As IO.DirectoryInfo
    Property IsConsole As Boolean
    Property MailAccount As SmtpAccount
    Property CalledActions As List(Of EngineAction)
    ''' <summary>
    ''' BakLocation is an IDirectoryLocation, while BakDirectory above is a plain DirectoryInfo, so
    ''' the two are read and set through different types.
    ''' </summary>
    Property BakLocation As IDirectoryLocation
    Property GitHubToken As IGitHubToken
    Property AmazonKey As IAmazonKey
    Property GoogleCalendar As IGoogleCalendar
    Sub Execute(cronosql As String)
    Sub Cancel()
    Function Log() As String
    Property CurrentComponents As StringDictionary(Of CmlComponent)
    Property CurrentRequest As ServerRequest
    ''' <summary>
    ''' The overloads take one variable, a key with an expression, a string dictionary, an
    ''' expression dictionary or a set of queries; AddVariable alone takes an untyped Object value.
    ''' </summary>
    Sub AddVariables(var As ISqlVariable)
    Sub AddVariable(key As String, value As Object)
    Sub AddVariables(key As String, expr As IExpression)
    Sub AddVariables(source As StringDictionary(Of String))
    Sub AddVariables(dic As ExpressionDictionary)
    Sub AddVariables(queries As IEnumerable(Of ISydadexConsulta))
    Function Keys() As IEnumerable(Of String)
    ''' <summary>
    ''' A query comes back as a query, while the ScriptNode overload below returns an IInstruccion.
    ''' </summary>
    Function ApplyValues(query As ISydadexConsulta) As ISydadexConsulta
    Function ApplyValues(query As ScriptNode) As IInstruccion
    Sub StackAndExecute(dic As ExpressionDictionary, action As Action)
    ''' <summary>
    ''' The generic form returns whatever the function yields, so callers get a typed T back.
    ''' </summary>
    Function StackAndExecuteFunction(Of T)(dic As ExpressionDictionary, action As Func(Of T)) As T
    Sub StackAndExecute(props As IEnumerable(Of ISqlVariable), action As Action)
    Function Simplify(exp As IExpression) As IExpression
    ReadOnly Property ExpressionDictionary As ExpressionDictionary
    Function StartResponse(converter As CmlConverter) As IEnumerable(Of Xml.Linq.XNode)
    ''' <summary>
    ''' Counts are Integer and the three times are Long.
    ''' </summary>
    ReadOnly Property EvaluationsCount As Integer
    ReadOnly Property EvaluationsTime As Long
    ReadOnly Property ResponseTime As Long
    ReadOnly Property QueriesCount As Integer
    ReadOnly Property QueryTime As Long
    Sub FillWith(engine2 As IEngineContext)
End Interface
