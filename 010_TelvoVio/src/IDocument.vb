' Describes a publishable document: its identity, title, URL, dates, author, categories, layout,
' social messages, draft flag and extra variables. Most properties carry a Spanish Description
' label; UniqueId, Layout, KeyWords, CommentIdentifier and AdditionalVariables have none.
Imports Sydadex.Sql
Public Interface IDocument

    Property UniqueId As String

    <Description("Titulo")>
    Property Title As String

    <Description("URL")>
    Property Url As String

    ''' <summary>
    ''' Section is the only property here also marked NoSerialize.
    ''' </summary>
    <Description("Sección"), NoSerialize>
    Property Section As String

    ''' <summary>
    ''' Date and SecondaryDate are value types, so an unset one holds Date.MinValue, the value
    ''' Yaml.EsValorGuardable refuses to store.
    ''' </summary>
    <Description("Fecha de creación")>
    Property [Date] As Date

    <Description("Fecha secundaria")>
    Property SecondaryDate As Date

    <Description("Descripción")>
    Property Description As String

    <Description("Imagen")>
    Property Image As String

    <Description("Autor")>
    Property Author As String

    <Description("Categoría principal")>
    Property Category As String

    <Description("Categorías")>
    Property Categories As IEnumerable(Of String)

    <Description("URL relacionada")>
    Property RelatedUrl As String

    Property Layout As String
    Property KeyWords As String
    Property CommentIdentifier As String

    <Description("Mensajes sociales")>
    Property SocialMessages As List(Of String)

    <Description("Borrador")>
    Property IsDraft As Boolean

    Property AdditionalVariables As Dictionary
End Interface
