' Exposes localized display strings, with keys running from Each through Hide, as shared read-only
' properties of the partial Literals class. Every getter follows one pattern: it passes a fixed
' key literal and the class-level resourceCulture value to ResourceManager.GetString and returns
' the result unchanged. resourceCulture is read on each call, so whatever culture it holds at that
' moment decides which translation comes back. Nothing in these getters caches, formats, validates
' or falls back between entries. The only state involved is the shared ResourceManager and
' resourceCulture members.
Imports System.Globalization

Namespace Language
Partial Public Class Literals
    
    ''' <summary>
    ''' The quoted key, not the property name, picks the entry. Renaming the property alone keeps
    ''' returning the same text. Editing the literal points the getter at a different entry.
    ''' </summary>
    Public Shared ReadOnly Property EachRowActionExecutedSuccessfully() As String
        Get
            ' resourceCulture is read at the moment of this call rather than captured earlier. If
            ' it changes between two reads of this property, the second read returns the text for
            ' the new culture.
            Return ResourceManager.GetString("EachRowActionExecutedSuccessfully", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The property is Shared with no Set accessor, so callers read it without an instance and
    ''' cannot replace its text through this class. Changing the wording means changing the resource
    ''' entry, not this code.
    ''' </summary>
    Public Shared ReadOnly Property Echo() As String
        Get
            Return ResourceManager.GetString("Echo", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Country names such as this one are plain resource strings. No CultureInfo or region object
    ''' is built from them, so the value serves only as display text.
    ''' </summary>
    Public Shared ReadOnly Property Ecuador() As String
        Get
            Return ResourceManager.GetString("Ecuador", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The square brackets mark an escaped identifier. Callers still refer to the property as Edit,
    ''' and the key "Edit" contains no brackets.
    ''' </summary>
    Public Shared ReadOnly Property [Edit]() As String
        Get
            Return ResourceManager.GetString("Edit", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EditBinding, EditCube, EditQuery and the other Edit-prefixed getters each name their own
    ''' entry. None of them builds its text from the Edit entry, so changing Edit leaves these
    ''' unchanged.
    ''' </summary>
    Public Shared ReadOnly Property EditBinding() As String
        Get
            Return ResourceManager.GetString("EditBinding", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditCatalogDocumentation() As String
        Get
            Return ResourceManager.GetString("EditCatalogDocumentation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditConnection() As String
        Get
            Return ResourceManager.GetString("EditConnection", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditCube() As String
        Get
            Return ResourceManager.GetString("EditCube", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditDocumentation() As String
        Get
            Return ResourceManager.GetString("EditDocumentation", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The stored text is returned exactly as found, and this getter inserts no value. Any caller
    ''' that needs to place a file name into the message must do so on the returned string.
    ''' </summary>
    Public Shared ReadOnly Property EditedFileParameterBetweenAccents() As String
        Get
            Return ResourceManager.GetString("EditedFileParameterBetweenAccents", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditEnvironment() As String
        Get
            Return ResourceManager.GetString("EditEnvironment", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditExpression() As String
        Get
            Return ResourceManager.GetString("EditExpression", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditManually() As String
        Get
            Return ResourceManager.GetString("EditManually", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditQuery() As String
        Get
            Return ResourceManager.GetString("EditQuery", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditReport() As String
        Get
            Return ResourceManager.GetString("EditReport", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EditServer() As String
        Get
            Return ResourceManager.GetString("EditServer", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EditSQLFreely keeps "SQL" in capitals inside its key. Whether a key that differs only in
    ''' letter case would reach the same entry depends on the ResourceManager settings, not on
    ''' anything here.
    ''' </summary>
    Public Shared ReadOnly Property EditSQLFreely() As String
        Get
            Return ResourceManager.GetString("EditSQLFreely", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This getter appends nothing to the looked-up text. Any trailing punctuation a caller sees
    ''' comes entirely from the stored entry.
    ''' </summary>
    Public Shared ReadOnly Property ElementTypeColon() As String
        Get
            Return ResourceManager.GetString("ElementTypeColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ElSalvador() As String
        Get
            Return ResourceManager.GetString("ElSalvador", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EmailColon and its sibling EmailColonParameter are looked up independently. If one entry is
    ''' absent, this getter does not fall back to the other.
    ''' </summary>
    Public Shared ReadOnly Property EmailColon() As String
        Get
            Return ResourceManager.GetString("EmailColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EmailColonParameter() As String
        Get
            Return ResourceManager.GetString("EmailColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EmailCredentials() As String
        Get
            Return ResourceManager.GetString("EmailCredentials", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The key literal has to stay character-for-character the same as the resource entry's name.
    ''' Changing its spelling here alone would make the getter ask for a name the resource set does
    ''' not hold.
    ''' </summary>
    Public Shared ReadOnly Property EmailNotSendedParenthesesBecauseIsTesting() As String
        Get
            Return ResourceManager.GetString("EmailNotSendedParenthesesBecauseIsTesting", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EmailSended() As String
        Get
            Return ResourceManager.GetString("EmailSended", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EmfImage() As String
        Get
            Return ResourceManager.GetString("EmfImage", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Enable and Enabled differ by one letter. If the literal in one getter were typed as the
    ''' other's key, it would silently return the other entry's text rather than fail.
    ''' </summary>
    Public Shared ReadOnly Property Enable() As String
        Get
            Return ResourceManager.GetString("Enable", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Enabled() As String
        Get
            Return ResourceManager.GetString("Enabled", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EnableParenthesesParameterColumns, FormatParenthesesParameterColumns and
    ''' HideParenthesesParameterColumns follow the same key pattern but are three separate entries.
    ''' Editing one does not affect the others.
    ''' </summary>
    Public Shared ReadOnly Property EnableParenthesesParameterColumns() As String
        Get
            Return ResourceManager.GetString("EnableParenthesesParameterColumns", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This getter only returns text. It does not read or change any connection or mail setting.
    ''' </summary>
    Public Shared ReadOnly Property EnableSsl() As String
        Get
            Return ResourceManager.GetString("EnableSsl", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EndActionExecutedSuccessfully and EachRowActionExecutedSuccessfully are distinct entries.
    ''' Callers must pick the right property because nothing here maps one to the other.
    ''' </summary>
    Public Shared ReadOnly Property EndActionExecutedSuccessfully() As String
        Get
            Return ResourceManager.GetString("EndActionExecutedSuccessfully", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EndDate() As String
        Get
            Return ResourceManager.GetString("EndDate", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EndProcess() As String
        Get
            Return ResourceManager.GetString("EndProcess", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Operator captions such as EndsWith, Equal and GreaterThan follow resourceCulture. Comparing
    ''' user input or stored data against these strings would therefore give different results under
    ''' different cultures; they are suitable only for display.
    ''' </summary>
    Public Shared ReadOnly Property EndsWith() As String
        Get
            Return ResourceManager.GetString("EndsWith", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EndTimeColon() As String
        Get
            Return ResourceManager.GetString("EndTimeColon", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The language name returned depends on resourceCulture, not on the language it names. Under
    ''' another culture this property returns whatever that culture's entry holds for the key
    ''' English.
    ''' </summary>
    Public Shared ReadOnly Property English() As String
        Get
            Return ResourceManager.GetString("English", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This key's spelling is matched against the resource names exactly as written. Correcting
    ''' letters in the literal alone would ask for an entry that the resource set does not contain
    ''' under that name.
    ''' </summary>
    Public Shared ReadOnly Property EnquecuedTheStatusUpdate() As String
        Get
            Return ResourceManager.GetString("EnquecuedTheStatusUpdate", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnsureTheIisServerIsStoppedAtThisTime() As String
        Get
            Return ResourceManager.GetString("EnsureTheIisServerIsStoppedAtThisTime", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnterAContactEmail() As String
        Get
            Return ResourceManager.GetString("EnterAContactEmail", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EnterTheLicenseNumber and EnterYourLicenseNumber are two independent entries. Code choosing
    ''' between them gets whichever wording is stored under that exact key.
    ''' </summary>
    Public Shared ReadOnly Property EnterTheLicenseNumber() As String
        Get
            Return ResourceManager.GetString("EnterTheLicenseNumber", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnterTheVariableParametersOfThisDocument() As String
        Get
            Return ResourceManager.GetString("EnterTheVariableParametersOfThisDocument", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnterYourCity() As String
        Get
            Return ResourceManager.GetString("EnterYourCity", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnterYourLicenseNumber() As String
        Get
            Return ResourceManager.GetString("EnterYourLicenseNumber", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnterYourName() As String
        Get
            Return ResourceManager.GetString("EnterYourName", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EntityAlreadyAssociatedWithDatabase and EntityNotAssociatedWithDatabase only supply message
    ''' text. This class performs no check on any entity or database.
    ''' </summary>
    Public Shared ReadOnly Property EntityAlreadyAssociatedWithDatabase() As String
        Get
            Return ResourceManager.GetString("EntityAlreadyAssociatedWithDatabase", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EntityNotAssociatedWithDatabase() As String
        Get
            Return ResourceManager.GetString("EntityNotAssociatedWithDatabase", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Inside Literals, an unqualified Environment resolves to this String property rather than the
    ''' System.Environment type. Code added to this class that needs the system type must write
    ''' System.Environment in full.
    ''' </summary>
    Public Shared ReadOnly Property Environment() As String
        Get
            Return ResourceManager.GetString("Environment", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnvironmentProperties() As String
        Get
            Return ResourceManager.GetString("EnvironmentProperties", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Environments() As String
        Get
            Return ResourceManager.GetString("Environments", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' EnvironmentSubstitutionsColon is a distinct key from Environment, EnvironmentProperties and
    ''' Environments. None of these getters derives its text from another.
    ''' </summary>
    Public Shared ReadOnly Property EnvironmentSubstitutionsColon() As String
        Get
            Return ResourceManager.GetString("EnvironmentSubstitutionsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Equal() As String
        Get
            Return ResourceManager.GetString("Equal", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EquatorialGuinea() As String
        Get
            Return ResourceManager.GetString("EquatorialGuinea", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EquivalentFields() As String
        Get
            Return ResourceManager.GetString("EquivalentFields", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Error texts come from the same lookup as labels. This getter neither throws nor logs, so
    ''' deciding whether to raise, log or display the message is left to the caller.
    ''' </summary>
    Public Shared ReadOnly Property ErrorDisplayingRequestResultParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("ErrorDisplayingRequestResultParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorGettingParameter() As String
        Get
            Return ResourceManager.GetString("ErrorGettingParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorInFileParameter() As String
        Get
            Return ResourceManager.GetString("ErrorInFileParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorInsertingDataColonParameterParameter() As String
        Get
            Return ResourceManager.GetString("ErrorInsertingDataColonParameterParameter", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The product name embedded in this key is part of the lookup name. Renaming the product in
    ''' the literal would change which entry is requested.
    ''' </summary>
    Public Shared ReadOnly Property ErrorInstallingSydadexServer() As String
        Get
            Return ResourceManager.GetString("ErrorInstallingSydadexServer", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorLocatingResourceColon() As String
        Get
            Return ResourceManager.GetString("ErrorLocatingResourceColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorMessage() As String
        Get
            Return ResourceManager.GetString("ErrorMessage", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorOccurredDuringCubeCreation() As String
        Get
            Return ResourceManager.GetString("ErrorOccurredDuringCubeCreation", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Keys with two Parameter parts, such as this one and
    ''' ErrorInsertingDataColonParameterParameter, receive no argument handling here. Any values
    ''' meant for the message have to be supplied by the caller after the lookup.
    ''' </summary>
    Public Shared ReadOnly Property ErrorParameterParameter() As String
        Get
            Return ResourceManager.GetString("ErrorParameterParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorParsingThisSentenceColonParameter() As String
        Get
            Return ResourceManager.GetString("ErrorParsingThisSentenceColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorReadingParameter() As String
        Get
            Return ResourceManager.GetString("ErrorReadingParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorReadingWritingColonParameter() As String
        Get
            Return ResourceManager.GetString("ErrorReadingWritingColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorReloadingTheFile() As String
        Get
            Return ResourceManager.GetString("ErrorReloadingTheFile", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrorsHaveBeenFoundInSomeBusinessItems() As String
        Get
            Return ResourceManager.GetString("ErrorsHaveBeenFoundInSomeBusinessItems", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The property name ends in an underscore, but the key ends in a dot because a dot cannot
    ''' appear in a VB identifier. A text search for the property name will therefore not find the
    ''' key exactly, and both must be kept in step by hand.
    ''' </summary>
    Public Shared ReadOnly Property ErrorWhileSendingEmailParameterBetweenParentheses_() As String
        Get
            Return ResourceManager.GetString("ErrorWhileSendingEmailParameterBetweenParentheses.", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EtlFiles() As String
        Get
            Return ResourceManager.GetString("EtlFiles", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EtlOptions() As String
        Get
            Return ResourceManager.GetString("EtlOptions", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Eula returns only whatever text is stored under its key. Nothing here records or checks
    ''' acceptance.
    ''' </summary>
    Public Shared ReadOnly Property Eula() As String
        Get
            Return ResourceManager.GetString("Eula", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExampleColonFilterPatterns() As String
        Get
            Return ResourceManager.GetString("ExampleColonFilterPatterns", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Long keys like this one are spelled out in full in the literal. Shortening the property name
    ''' is safe, but shortening the literal requests a different entry.
    ''' </summary>
    Public Shared ReadOnly Property ExcelFileWithSeveralTableCannotUseUseExcelFilenameAsTableName() As String
        Get
            Return ResourceManager.GetString("ExcelFileWithSeveralTableCannotUseUseExcelFilenameAsTableName", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExcelTableDump() As String
        Get
            Return ResourceManager.GetString("ExcelTableDump", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExclamationThanksForUsingSydadex() As String
        Get
            Return ResourceManager.GetString("ExclamationThanksForUsingSydadex", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Exclude() As String
        Get
            Return ResourceManager.GetString("Exclude", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExcludeFromTheProject() As String
        Get
            Return ResourceManager.GetString("ExcludeFromTheProject", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' ExcludeParameterInThisQuery, ExcludeParameterInThisReport and ExcludeParameterInThisSheet
    ''' are three independent entries, one per context. Callers select the wording by choosing the
    ''' property.
    ''' </summary>
    Public Shared ReadOnly Property ExcludeParameterInThisQuery() As String
        Get
            Return ResourceManager.GetString("ExcludeParameterInThisQuery", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExcludeParameterInThisReport() As String
        Get
            Return ResourceManager.GetString("ExcludeParameterInThisReport", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExcludeParameterInThisSheet() As String
        Get
            Return ResourceManager.GetString("ExcludeParameterInThisSheet", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutableFiles() As String
        Get
            Return ResourceManager.GetString("ExecutableFiles", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Execute returns a caption only. Reading it starts no job, query or process.
    ''' </summary>
    Public Shared ReadOnly Property Execute() As String
        Get
            Return ResourceManager.GetString("Execute", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Executed() As String
        Get
            Return ResourceManager.GetString("Executed", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteFromHere() As String
        Get
            Return ResourceManager.GetString("ExecuteFromHere", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteLoads() As String
        Get
            Return ResourceManager.GetString("ExecuteLoads", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteMainProcedure() As String
        Get
            Return ResourceManager.GetString("ExecuteMainProcedure", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("ExecuteParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteProcedureParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("ExecuteProcedureParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecuteThisJob() As String
        Get
            Return ResourceManager.GetString("ExecuteThisJob", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Executing, ExecutingActions, ExecutingDot and ExecutingElipsis are four separate entries.
    ''' Any trailing dot or ellipsis comes from the stored text, because no punctuation is added in
    ''' code.
    ''' </summary>
    Public Shared ReadOnly Property Executing() As String
        Get
            Return ResourceManager.GetString("Executing", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutingActions() As String
        Get
            Return ResourceManager.GetString("ExecutingActions", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutingDot() As String
        Get
            Return ResourceManager.GetString("ExecutingDot", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The key spells Elipsis with one l, and GeneratingTemplateElipsis does the same. That
    ''' spelling must be kept wherever these keys are written, or the lookup asks for a different
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Property ExecutingElipsis() As String
        Get
            Return ResourceManager.GetString("ExecutingElipsis", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutingRowParameter() As String
        Get
            Return ResourceManager.GetString("ExecutingRowParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutingTheQuery() As String
        Get
            Return ResourceManager.GetString("ExecutingTheQuery", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutionComplete() As String
        Get
            Return ResourceManager.GetString("ExecutionComplete", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This getter only returns message text. It reads no exit code and decides nothing about
    ''' success.
    ''' </summary>
    Public Shared ReadOnly Property ExecutionCompleteWithUnexpectedExitCode() As String
        Get
            Return ResourceManager.GetString("ExecutionCompleteWithUnexpectedExitCode", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExecutionHistory() As String
        Get
            Return ResourceManager.GetString("ExecutionHistory", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The getter makes no comparison between folders. It returns the wording a caller shows after
    ''' making that comparison itself.
    ''' </summary>
    Public Shared ReadOnly Property ExistingSnapshotInDestinationFolderNotMatchLocationInSourceFolder() As String
        Get
            Return ResourceManager.GetString("ExistingSnapshotInDestinationFolderNotMatchLocationInSourceFolder", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExpectedVersion() As String
        Get
            Return ResourceManager.GetString("ExpectedVersion", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' ExpirationDateColon and ExpiredLicense supply text only. No date is read or compared here,
    ''' so any expiry decision belongs to the caller.
    ''' </summary>
    Public Shared ReadOnly Property ExpirationDateColon() As String
        Get
            Return ResourceManager.GetString("ExpirationDateColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExpiredLicense() As String
        Get
            Return ResourceManager.GetString("ExpiredLicense", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Explorer() As String
        Get
            Return ResourceManager.GetString("Explorer", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Like Edit, this property is declared with brackets. Callers may write Literals.Export with
    ''' or without them, and both bind to this property.
    ''' </summary>
    Public Shared ReadOnly Property [Export]() As String
        Get
            Return ResourceManager.GetString("Export", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExportFolderColon() As String
        Get
            Return ResourceManager.GetString("ExportFolderColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExportInTheTemporaryFolder() As String
        Get
            Return ResourceManager.GetString("ExportInTheTemporaryFolder", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' This key is spelled as the resource entry spells it. Changing the wording of the literal
    ''' changes which entry is requested.
    ''' </summary>
    Public Shared ReadOnly Property ExpressionAlreadyBeenSetted() As String
        Get
            Return ResourceManager.GetString("ExpressionAlreadyBeenSetted", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExpressionColon() As String
        Get
            Return ResourceManager.GetString("ExpressionColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ExpressionEditor() As String
        Get
            Return ResourceManager.GetString("ExpressionEditor", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Members run in case-insensitive alphabetical order of key, with F entries starting here.
    ''' Position has no run-time effect, so the ordering only helps readers find an entry.
    ''' </summary>
    Public Shared ReadOnly Property FactTable() As String
        Get
            Return ResourceManager.GetString("FactTable", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The full key literal is repeated verbatim. Any change to it must match the entry name
    ''' exactly, or the lookup asks for a name the resource set lacks.
    ''' </summary>
    Public Shared ReadOnly Property FailedToFindPropertyParameterBetweenQuotesInObjectTypeParameterBetweenQuotesParameter() As String
        Get
            Return ResourceManager.GetString("FailedToFindPropertyParameterBetweenQuotesInObjectTypeParameterBetweenQuotesParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FailedToImportData() As String
        Get
            Return ResourceManager.GetString("FailedToImportData", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FailedToSetPropertyParameterBetweenQuotesParameter() As String
        Get
            Return ResourceManager.GetString("FailedToSetPropertyParameterBetweenQuotesParameter", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The letters in this key are matched as written. Changing them in the literal alone makes the
    ''' getter request a name the resource set does not hold under that spelling.
    ''' </summary>
    Public Shared ReadOnly Property FailtureHileLinkingColumnParameter() As String
        Get
            Return ResourceManager.GetString("FailtureHileLinkingColumnParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FieldLongitudeColon() As String
        Get
            Return ResourceManager.GetString("FieldLongitudeColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FieldNameColon() As String
        Get
            Return ResourceManager.GetString("FieldNameColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fields() As String
        Get
            Return ResourceManager.GetString("Fields", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FieldsColon() As String
        Get
            Return ResourceManager.GetString("FieldsColon", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Inside Literals, an unqualified File binds to this String property. File-system calls added
    ''' to this class need the fully qualified System.IO.File.
    ''' </summary>
    Public Shared ReadOnly Property File() As String
        Get
            Return ResourceManager.GetString("File", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileCopied() As String
        Get
            Return ResourceManager.GetString("FileCopied", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNameToLoadNotSpecified() As String
        Get
            Return ResourceManager.GetString("FileNameToLoadNotSpecified", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNotEqualParameterExceptionMessage() As String
        Get
            Return ResourceManager.GetString("FileNotEqualParameterExceptionMessage", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNotExistsColon() As String
        Get
            Return ResourceManager.GetString("FileNotExistsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNotFoundOfColon() As String
        Get
            Return ResourceManager.GetString("FileNotFoundOfColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNotFoundOrNotAccessibleExceptionMessage() As String
        Get
            Return ResourceManager.GetString("FileNotFoundOrNotAccessibleExceptionMessage", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNotFoundParameter() As String
        Get
            Return ResourceManager.GetString("FileNotFoundParameter", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The returned text is not filled in here. Sizes, destinations or other values have to be
    ''' placed into it by the caller.
    ''' </summary>
    Public Shared ReadOnly Property FileOfParameterMbUploadedToColonParameter() As String
        Get
            Return ResourceManager.GetString("FileOfParameterMbUploadedToColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileRemovedFromRecentList() As String
        Get
            Return ResourceManager.GetString("FileRemovedFromRecentList", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Files() As String
        Get
            Return ResourceManager.GetString("Files", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' FileSizeBytesBetweenParentheses and FileSizeParameterKb only return wording. No size is read
    ''' and no byte-to-kilobyte conversion happens in this class.
    ''' </summary>
    Public Shared ReadOnly Property FileSizeBytesBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("FileSizeBytesBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileSizeParameterKb() As String
        Get
            Return ResourceManager.GetString("FileSizeParameterKb", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileToSaveNotSpecified() As String
        Get
            Return ResourceManager.GetString("FileToSaveNotSpecified", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' No ToUpper or other case change is applied in code. An upper-case form, if the entry holds
    ''' one, comes from the stored text, separate from the File entry.
    ''' </summary>
    Public Shared ReadOnly Property FileUpperCase() As String
        Get
            Return ResourceManager.GetString("FileUpperCase", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterBusinessItems() As String
        Get
            Return ResourceManager.GetString("FilterBusinessItems", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterCatalogColon() As String
        Get
            Return ResourceManager.GetString("FilterCatalogColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilteredBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("FilteredBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterForTheListOfValues() As String
        Get
            Return ResourceManager.GetString("FilterForTheListOfValues", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOfVisibleTablesColon() As String
        Get
            Return ResourceManager.GetString("FilterOfVisibleTablesColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOn() As String
        Get
            Return ResourceManager.GetString("FilterOn", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' FilterOnAllPanels, FilterOnlyInThisPanel and FilterOnTheFollowingPanels are independent
    ''' entries, as are the sheet-based variants. This code applies no filter; it only names the
    ''' choices.
    ''' </summary>
    Public Shared ReadOnly Property FilterOnAllPanels() As String
        Get
            Return ResourceManager.GetString("FilterOnAllPanels", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOnAllSheets() As String
        Get
            Return ResourceManager.GetString("FilterOnAllSheets", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOnlyInThisPanel() As String
        Get
            Return ResourceManager.GetString("FilterOnlyInThisPanel", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOnlyOnThisSheet() As String
        Get
            Return ResourceManager.GetString("FilterOnlyOnThisSheet", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterOnTheFollowingPanels() As String
        Get
            Return ResourceManager.GetString("FilterOnTheFollowingPanels", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterProperties() As String
        Get
            Return ResourceManager.GetString("FilterProperties", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Filters() As String
        Get
            Return ResourceManager.GetString("Filters", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FiltersOfThisSheet() As String
        Get
            Return ResourceManager.GetString("FiltersOfThisSheet", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The statement in this key is supplied as text. Nothing here enforces how filters apply to
    ''' panels.
    ''' </summary>
    Public Shared ReadOnly Property FiltersWillAlwaysApplyToThePanelsWhereTheyAreIn() As String
        Get
            Return ResourceManager.GetString("FiltersWillAlwaysApplyToThePanelsWhereTheyAreIn", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterTables() As String
        Get
            Return ResourceManager.GetString("FilterTables", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FilterThisColumnInDependantPanels() As String
        Get
            Return ResourceManager.GetString("FilterThisColumnInDependantPanels", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FirstLanguageColon() As String
        Get
            Return ResourceManager.GetString("FirstLanguageColon", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' FlatDark and FlatLight return only theme names. Reading them does not switch any theme.
    ''' </summary>
    Public Shared ReadOnly Property FlatDark() As String
        Get
            Return ResourceManager.GetString("FlatDark", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FlatLight() As String
        Get
            Return ResourceManager.GetString("FlatLight", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FlipColors() As String
        Get
            Return ResourceManager.GetString("FlipColors", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Folder() As String
        Get
            Return ResourceManager.GetString("Folder", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FolderColon() As String
        Get
            Return ResourceManager.GetString("FolderColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FolderName() As String
        Get
            Return ResourceManager.GetString("FolderName", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FolderProperties() As String
        Get
            Return ResourceManager.GetString("FolderProperties", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FolderToSynchronizeMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("FolderToSynchronizeMustBeSpecified", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FollowingActionsHaveBeenExecutedColon() As String
        Get
            Return ResourceManager.GetString("FollowingActionsHaveBeenExecutedColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FontColon() As String
        Get
            Return ResourceManager.GetString("FontColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ForEachRow() As String
        Get
            Return ResourceManager.GetString("ForEachRow", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ForeignKey() As String
        Get
            Return ResourceManager.GetString("ForeignKey", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ForeignKeys() As String
        Get
            Return ResourceManager.GetString("ForeignKeys", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' Inside Literals, an unqualified Format resolves to this String property rather than the
    ''' Visual Basic Format function. Formatting calls added to this class need a qualified name
    ''' such as String.Format.
    ''' </summary>
    Public Shared ReadOnly Property Format() As String
        Get
            Return ResourceManager.GetString("Format", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormatParenthesesParameterColumns() As String
        Get
            Return ResourceManager.GetString("FormatParenthesesParameterColumns", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormatSelection() As String
        Get
            Return ResourceManager.GetString("FormatSelection", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormatType() As String
        Get
            Return ResourceManager.GetString("FormatType", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The key's letters, including its joined words, must match the resource name exactly.
    ''' Splitting or correcting them in the literal alone requests a different entry.
    ''' </summary>
    Public Shared ReadOnly Property ForMoreInformationSeetheHelpAboutThe() As String
        Get
            Return ResourceManager.GetString("ForMoreInformationSeetheHelpAboutThe", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Formula() As String
        Get
            Return ResourceManager.GetString("Formula", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormulaColon() As String
        Get
            Return ResourceManager.GetString("FormulaColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormulaEditor() As String
        Get
            Return ResourceManager.GetString("FormulaEditor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FormulaFromExistingColumnsInQuery() As String
        Get
            Return ResourceManager.GetString("FormulaFromExistingColumnsInQuery", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' FormulaValidatedCorrectly reports nothing by itself. It is text for a caller to show once
    ''' that caller has validated a formula.
    ''' </summary>
    Public Shared ReadOnly Property FormulaValidatedCorrectly() As String
        Get
            Return ResourceManager.GetString("FormulaValidatedCorrectly", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' The framework version, if shown, is inserted by the caller. This getter returns the stored
    ''' wording without reading any runtime version.
    ''' </summary>
    Public Shared ReadOnly Property FrameworkDotNetColonParameter() As String
        Get
            Return ResourceManager.GetString("FrameworkDotNetColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property France() As String
        Get
            Return ResourceManager.GetString("France", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property French() As String
        Get
            Return ResourceManager.GetString("French", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FromLeftToRight() As String
        Get
            Return ResourceManager.GetString("FromLeftToRight", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FullNameColon() As String
        Get
            Return ResourceManager.GetString("FullNameColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FullStackedAreas() As String
        Get
            Return ResourceManager.GetString("FullStackedAreas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FullStackedBars() As String
        Get
            Return ResourceManager.GetString("FullStackedBars", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Funnel() As String
        Get
            Return ResourceManager.GetString("Funnel", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Futuristic() As String
        Get
            Return ResourceManager.GetString("Futuristic", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Gauges() As String
        Get
            Return ResourceManager.GetString("Gauges", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GaugeUpperCase is its own entry, separate from Gauges. Its casing comes from the stored text
    ''' rather than from any conversion here.
    ''' </summary>
    Public Shared ReadOnly Property GaugeUpperCase() As String
        Get
            Return ResourceManager.GetString("GaugeUpperCase", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property General() As String
        Get
            Return ResourceManager.GetString("General", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneralBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("GeneralBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneralOptions() As String
        Get
            Return ResourceManager.GetString("GeneralOptions", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GenerateParameter, GeneratingParameterBetweenQuotes and GeneratingPdfOfParameterPages return
    ''' unformatted text. Page counts or names have to be supplied to it by the caller.
    ''' </summary>
    Public Shared ReadOnly Property GenerateParameter() As String
        Get
            Return ResourceManager.GetString("GenerateParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GenerateStaticWeb() As String
        Get
            Return ResourceManager.GetString("GenerateStaticWeb", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneratingFile() As String
        Get
            Return ResourceManager.GetString("GeneratingFile", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneratingHtml() As String
        Get
            Return ResourceManager.GetString("GeneratingHtml", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneratingParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("GeneratingParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneratingPdfOfParameterPages() As String
        Get
            Return ResourceManager.GetString("GeneratingPdfOfParameterPages", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeneratingTemplateElipsis() As String
        Get
            Return ResourceManager.GetString("GeneratingTemplateElipsis", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Generic() As String
        Get
            Return ResourceManager.GetString("Generic", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GenericColonParameter() As String
        Get
            Return ResourceManager.GetString("GenericColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeographicalDimensionsUsageInformation() As String
        Get
            Return ResourceManager.GetString("GeographicalDimensionsUsageInformation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GeographicDimension() As String
        Get
            Return ResourceManager.GetString("GeographicDimension", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property German() As String
        Get
            Return ResourceManager.GetString("German", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Germany() As String
        Get
            Return ResourceManager.GetString("Germany", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GetCall is a property despite its name. It performs only the string lookup and makes no call
    ''' anywhere else.
    ''' </summary>
    Public Shared ReadOnly Property GetCall() As String
        Get
            Return ResourceManager.GetString("GetCall", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GetsACollectionOfDatagridColumns and the next key hold descriptive wording. They are
    ''' returned like any other entry and do not affect any grid.
    ''' </summary>
    Public Shared ReadOnly Property GetsACollectionOfDatagridColumns() As String
        Get
            Return ResourceManager.GetString("GetsACollectionOfDatagridColumns", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GetsOrSetsACollectionUsedToGenerateTheDatagridContent() As String
        Get
            Return ResourceManager.GetString("GetsOrSetsACollectionUsedToGenerateTheDatagridContent", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Gibraltar() As String
        Get
            Return ResourceManager.GetString("Gibraltar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GitHubCredentials() As String
        Get
            Return ResourceManager.GetString("GitHubCredentials", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GoogleAuthenticationKeys() As String
        Get
            Return ResourceManager.GetString("GoogleAuthenticationKeys", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GoogleAuthenticationKeysColon() As String
        Get
            Return ResourceManager.GetString("GoogleAuthenticationKeysColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GoogleCalendar() As String
        Get
            Return ResourceManager.GetString("GoogleCalendar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GoogleClientIdColon() As String
        Get
            Return ResourceManager.GetString("GoogleClientIdColon", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GoogleClientSecretColon, like the other Google and GitHub getters, performs only a string
    ''' lookup. No credential value is stored, fetched or passed on by this code.
    ''' </summary>
    Public Shared ReadOnly Property GoogleClientSecretColon() As String
        Get
            Return ResourceManager.GetString("GoogleClientSecretColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GoToDefinition() As String
        Get
            Return ResourceManager.GetString("GoToDefinition", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Granted() As String
        Get
            Return ResourceManager.GetString("Granted", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GreaterThan() As String
        Get
            Return ResourceManager.GetString("GreaterThan", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' GreaterThanOrEqualTo is a separate entry from GreaterThan. No text is composed from
    ''' GreaterThan and Equal.
    ''' </summary>
    Public Shared ReadOnly Property GreaterThanOrEqualTo() As String
        Get
            Return ResourceManager.GetString("GreaterThanOrEqualTo", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Greece() As String
        Get
            Return ResourceManager.GetString("Greece", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Group() As String
        Get
            Return ResourceManager.GetString("Group", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GroupAndSort() As String
        Get
            Return ResourceManager.GetString("GroupAndSort", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GroupColumnsColon() As String
        Get
            Return ResourceManager.GetString("GroupColumnsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property GroupsColon() As String
        Get
            Return ResourceManager.GetString("GroupsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Guatemala() As String
        Get
            Return ResourceManager.GetString("Guatemala", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Guinea() As String
        Get
            Return ResourceManager.GetString("Guinea", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Haiti() As String
        Get
            Return ResourceManager.GetString("Haiti", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' HasDiferentFilesCount… and HasDiferentSubfoldersCount… use this exact spelling in their
    ''' keys. Both literals must keep it to reach their entries.
    ''' </summary>
    Public Shared ReadOnly Property HasDiferentFilesCountDotParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("HasDiferentFilesCountDotParameterBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property HasDiferentSubfoldersCountDotParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("HasDiferentSubfoldersCountDotParameterBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' HasErrors returns text, not a Boolean, and reports nothing about any error state. Using it
    ''' in an If condition would attempt a string-to-Boolean conversion rather than test for errors.
    ''' </summary>
    Public Shared ReadOnly Property HasErrors() As String
        Get
            Return ResourceManager.GetString("HasErrors", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Help() As String
        Get
            Return ResourceManager.GetString("Help", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Hide() As String
        Get
            Return ResourceManager.GetString("Hide", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property HideParenthesesParameterColumns() As String
        Get
            Return ResourceManager.GetString("HideParenthesesParameterColumns", resourceCulture)
        End Get
    End Property
    
    ''' <summary>
    ''' HideSheets is the last key in this group and follows the same pattern as the rest: a fixed
    ''' literal looked up for the current resourceCulture and returned unchanged.
    ''' </summary>
    Public Shared ReadOnly Property HideSheets() As String
        Get
            Return ResourceManager.GetString("HideSheets", resourceCulture)
        End Get
    End Property
    
End Class
End Namespace
