Imports Google.Apis.Services
Imports Google.Cloud.Translation.V2
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Runtime.CompilerServices

Public MustInherit Class Translate
    Implements IStatic

    Private Const ApiKey = "YOUR_GOOGLE_API_KEY"
    ''' <summary>
    ''' Built once during shared initialization from ApiKey and reused by every TranslateText call.
    ''' </summary>
    Public Shared ReadOnly Property Client As TranslationClient = TranslationClient(ApiKey)
    ''' <summary>
    ''' Get cliente of google translations
    ''' </summary>
    ''' <param name="apiKey"></param>
    ''' <returns></returns>
    Private Shared Function TranslationClient(ByVal apiKey) As TranslationClient
        ' Authenticates with a plain API key rather than service credentials; ApplicationName
        ' identifies the caller to the service.
        Dim initializer As BaseClientService.Initializer = New BaseClientService.Initializer With {.ApplicationName = "Sydadex Translate", .ApiKey = apiKey}
        Dim translateService As Google.Apis.Translate.v2.TranslateService = New Google.Apis.Translate.v2.TranslateService(initializer)
        Return New TranslationClientImpl(translateService)
    End Function

    ''' <summary>
    ''' Translation text
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="targetLanguage"></param>
    ''' <param name="sourceLanguage"></param>
    ''' <returns></returns>
    Public Shared Function TranslateText(ByVal text As String, ByVal targetLanguage As Languages, ByVal sourceLanguage As Languages) As String
        ' Both languages are passed as the codes from their CodeAttribute, and only the translated
        ' text is kept.
        Dim result = Client.TranslateText(text, targetLanguage.CodeAttribute, sourceLanguage.CodeAttribute).TranslatedText
        ' Restores a leading capital that the translation may have dropped, based on the original
        ' text.
        If text.IsFirstLetterCapitalized Then
            result = result.CapitalizeFirstLetter
        End If

        ' The name replacements must run before the word-order fix below: "SQL Chrono" becomes
        ' "SQL Sydadex" here and then "Sydadex SQL".
        If result.Contains("Chrono") Then
            result = result.Replace("Chrono", "Sydadex")
        End If

        ' Replace is case-sensitive, so only these exact spellings are rewritten; the Contains
        ' checks merely skip calls that would change nothing.
        If result.Contains("Cronos") Then
            result = result.Replace("Cronos", "Sydadex")
        End If

        If result.Contains("SQL Sydadex") Then
            result = result.Replace("SQL Sydadex", "Sydadex SQL")
        End If

        If result.Contains("Sydadex-Analyse") Then
            result = result.Replace("Sydadex-Analyse", "Sydadex Analysis")
        End If


        Return result
    End Function

    ''' <summary>
    ''' Traduce un texto de manera Async
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="targetLanguage"></param>
    ''' <param name="sourceLanguage"></param>
    ''' <returns></returns>
    Public Shared Async Function TranslateTextAsync(ByVal text As String, ByVal targetLanguage As Languages, ByVal sourceLanguage As Languages) As Task(Of String)
        ' Runs the synchronous call on a thread-pool thread; exceptions from the service surface
        ' when the task is awaited.
        Return Await Task.Run(Function() TranslateText(text, targetLanguage, sourceLanguage))
    End Function


End Class
