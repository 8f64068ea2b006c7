Namespace Language
Partial Public Class Literals

#Region "Properties"
    ''' <summary>
    ''' Every property in this region keeps one rule: the key passed to GetString is the property
    ''' name, character for character. If a property is renamed without renaming the entry in every
    ''' language file, or an entry is renamed without its property, the getter asks for a key that
    ''' no longer exists. Keys keep the exact spelling and casing shown here. Any change to a name
    ''' has to be made in three places together: the property, the key string, and each resource
    ''' file. Each read does a fresh lookup and nothing is cached in this class. A culture change
    ''' therefore applies from the next read, while a caller that stored an earlier result keeps the
    ''' old language.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotLoadTheMapFiles As String
        Get
            ' The lookup walks the culture's parent chain. For example, with es-MX it tries es-MX,
            ' then es, then the neutral resources, and returns the first entry found. If no set in
            ' that chain has the key, GetString returns Nothing instead of throwing. Passing that
            ' Nothing as the format string to String.Format raises ArgumentNullException, while
            ' concatenating it simply drops that part. If the neutral resource set cannot be found
            ' at all, MissingManifestResourceException is raised from whichever property is read
            ' first.
            Return ResourceManager.GetString("CouldNotLoadTheMapFiles", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The text comes back exactly as stored. GetString does not trim, escape or add punctuation,
    ''' so any spacing, line break or trailing period in a translation reaches the caller unchanged.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotLoadTheReport As String
        Get
            ' When resourceCulture is Nothing, the manager uses the CurrentUICulture of the
            ' calling thread at the moment of this call. Two threads with different UI cultures
            ' can then read different languages from the same property at the same time.
            Return ResourceManager.GetString("CouldNotLoadTheReport", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' If the stored text holds a format item such as {0}, the caller fills it with String.Format.
    ''' For example, String.Format(text, "Sales") puts Sales where {0} stands. A translation that
    ''' also holds {1} needs a second argument, or FormatException is raised.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotLocateTheMappingParameter As String
        Get
            Return ResourceManager.GetString("CouldNotLocateTheMappingParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' An entry that exists but holds an empty string returns an empty string, not Nothing. A
    ''' caller that tests only for Nothing to detect a missing translation will treat such an entry
    ''' as found and show blank text.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotObtainEventInfo As String
        Get
            ' If the entry under this key holds something other than a string, such as an image or
            ' a byte array, GetString raises InvalidOperationException instead of returning
            ' Nothing or falling back to a parent culture.
            Return ResourceManager.GetString("CouldNotObtainEventInfo", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This key and CouldNotOpenTheCatalogParameterBetweenQuotes differ by one word in their names
    ''' but are separate entries. Each language file needs both, and using one in place of the other
    ''' can show the user a different translation.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotOpenCatalogParameterBetweenQuotes As String
        Get
            ' This getter adds no quote characters of its own. Any quotes around the inserted
            ' value come from the resource entry itself or from what the caller passes in.
            Return ResourceManager.GetString("CouldNotOpenCatalogParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Only braces are special to String.Format. A translation that needs a literal brace must
    ''' write it doubled, as {{ or }}. A single stray brace in any one language file raises
    ''' FormatException when that language is formatted.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotOpenJobColonParameter As String
        Get
            Return ResourceManager.GetString("CouldNotOpenJobColonParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' When an argument passed to String.Format is Nothing, its format item becomes an empty string
    ''' and no error is raised. A missing project name therefore shows as a gap in the message
    ''' rather than failing.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotOpenProjectColonParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("CouldNotOpenProjectColonParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CouldNotOpenTheCatalogParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("CouldNotOpenTheCatalogParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This key and CouldNotOpenTheDocumentParameterBetweenQuotes are separate entries. If a caller
    ''' formats this one with an argument and its stored text has no format item, String.Format
    ''' ignores the extra argument and returns the text unchanged, so the document name is dropped
    ''' without any error.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotOpenTheDocument As String
        Get
            Return ResourceManager.GetString("CouldNotOpenTheDocument", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CouldNotOpenTheDocumentParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("CouldNotOpenTheDocumentParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CouldNotReadOrAddTheXmlSchemaOfTheTable As String
        Get
            Return ResourceManager.GetString("CouldNotReadOrAddTheXmlSchemaOfTheTable", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The key text must match the resource entry exactly, including every word of this long name.
    ''' Shortening the property name for readability means renaming the entry in all language files
    ''' in the same change.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotReadTheCatalogParameterBetweenQuotesColonParameter As String
        Get
            ' With two format items, the first argument fills {0} and the second fills {1},
            ' wherever each item stands in the translated sentence. For example,
            ' String.Format(text, "Sales", "not found") puts Sales at {0} even if a translation
            ' places {1} before {0}. Translators can therefore reorder the items without any
            ' change to callers.
            Return ResourceManager.GetString("CouldNotReadTheCatalogParameterBetweenQuotesColonParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The key is spelled exactly as the property name, and the lookup depends on that spelling. A
    ''' spelling change that touches only the property or only the resource entry makes this getter
    ''' return Nothing.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotReestablishTheFilterThatThereWasInTheCoulumnParameter As String
        Get
            ' A lookup miss here shows up only at run time, and only when this property is
            ' actually read. A wrong key can therefore stay unnoticed until the path that reads it
            ' runs.
            Return ResourceManager.GetString("CouldNotReestablishTheFilterThatThereWasInTheCoulumnParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CouldNotRelateAnyTableWithThisBusinessItem As String
        Get
            Return ResourceManager.GetString("CouldNotRelateAnyTableWithThisBusinessItem", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Every language file must keep the same set of format items. If one translation uses {1}
    ''' while a caller passes a single argument, String.Format raises FormatException only in that
    ''' language, and the other languages keep working.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotSaveFileParameterColonParameter As String
        Get
            Return ResourceManager.GetString("CouldNotSaveFileParameterColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CouldNotUpdateServerInformation As String
        Get
            Return ResourceManager.GetString("CouldNotUpdateServerInformation", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The getter returns only the fixed text. Joining the table names, with any separators or line
    ''' breaks, is done by whoever reads this value.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotUpdateTheFollowingTables As String
        Get
            Return ResourceManager.GetString("CouldNotUpdateTheFollowingTables", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The whole name is the key, so the resource files must carry an entry with this exact text.
    ''' Any edit to the name, including to words in the middle, has to be repeated in every language
    ''' file.
    ''' </summary>
    Public Shared ReadOnly Property CouldNotValidateLicenseNumberMayBeProblemsWithInternetConnectionOrServerMeyNotBeOperationalAtThisTimeTryItAgainLater As String
        Get
            ' The lookup puts no limit on length, and the full stored text is returned however
            ' long it is. Any wrapping or truncation for display happens where the caller shows
            ' it.
            Return ResourceManager.GetString("CouldNotValidateLicenseNumberMayBeProblemsWithInternetConnectionOrServerMeyNotBeOperationalAtThisTimeTryItAgainLater", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Count, CountFemale, CountFemaleDistinct, CountOfDifferentValues and CountValues are five
    ''' independent keys. A language whose wording is the same for some of them still needs an entry
    ''' under each key. Otherwise the missing one falls back through the parent chain described
    ''' above, possibly into another language.
    ''' </summary>
    Public Shared ReadOnly Property Count As String
        Get
            ' The whole key is the short word Count. A text search for its usages also hits Count
            ' on collections, while searching for Literals.Count finds only reads of this
            ' property.
            Return ResourceManager.GetString("Count", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CountFemale As String
        Get
            ' Two reads of the same key are not guaranteed to return the same String instance.
            ' Compare returned texts with = or String.Equals, not with Is.
            Return ResourceManager.GetString("CountFemale", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CountFemaleDistinct As String
        Get
            Return ResourceManager.GetString("CountFemaleDistinct", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CountOfDifferentValues As String
        Get
            Return ResourceManager.GetString("CountOfDifferentValues", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Keys ending in Colon are read as their own entries, separate from the same word without it,
    ''' such as Currency and CurrencyColon. Whatever text each entry holds is returned as stored, so
    ''' callers should not add or strip characters on the assumption that the two are related.
    ''' </summary>
    Public Shared ReadOnly Property CountryColon As String
        Get
            Return ResourceManager.GetString("CountryColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CountValues As String
        Get
            Return ResourceManager.GetString("CountValues", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreateDatabase As String
        Get
            ' The manager loads a culture's resource set on the first lookup in that culture and
            ' keeps it. The first read of any property in a new culture therefore costs more than
            ' later reads in that culture.
            Return ResourceManager.GetString("CreateDatabase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedFileParameterBetweenAccents As String
        Get
            ' Only the format string is parsed for braces. A file name passed as an argument is
            ' inserted as it is, even if it contains { or }.
            Return ResourceManager.GetString("CreatedFileParameterBetweenAccents", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreateDocumentWithCatalogParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("CreateDocumentWithCatalogParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreateNewCatalog As String
        Get
            Return ResourceManager.GetString("CreateNewCatalog", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreateSnowflake As String
        Get
            Return ResourceManager.GetString("CreateSnowflake", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This key and CreateSnowflake are separate entries. Choosing one over the other changes only
    ''' the text returned.
    ''' </summary>
    Public Shared ReadOnly Property CreateSnowflakeParenthesesWithAlias As String
        Get
            Return ResourceManager.GetString("CreateSnowflakeParenthesesWithAlias", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreateTables As String
        Get
            Return ResourceManager.GetString("CreateTables", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreatingMainWindow As String
        Get
            Return ResourceManager.GetString("CreatingMainWindow", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreatingTheHtmlFile As String
        Get
            Return ResourceManager.GetString("CreatingTheHtmlFile", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CreationDate As String
        Get
            Return ResourceManager.GetString("CreationDate", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Credentials As String
        Get
            Return ResourceManager.GetString("Credentials", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CredentialsAreMissingToPublishTheCalendar As String
        Get
            Return ResourceManager.GetString("CredentialsAreMissingToPublishTheCalendar", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This group of keys shares a common prefix, but each is looked up on its own. Renaming the
    ''' prefix means renaming every one of these properties and every matching entry in each
    ''' language file.
    ''' </summary>
    Public Shared ReadOnly Property BellaLinServer As String
        Get
            Return ResourceManager.GetString("BellaLinServer", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexConfigurationFolder As String
        Get
            Return ResourceManager.GetString("SydadexConfigurationFolder", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexEtlCannotDetermineADefaultNameForThisFile As String
        Get
            Return ResourceManager.GetString("SydadexEtlCannotDetermineADefaultNameForThisFile", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexEtlProject As String
        Get
            Return ResourceManager.GetString("SydadexEtlProject", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexManual As String
        Get
            Return ResourceManager.GetString("SydadexManual", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexServerConnectionHasBeenEstablished As String
        Get
            Return ResourceManager.GetString("SydadexServerConnectionHasBeenEstablished", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexServerParameterHasBeenInstalledSuccessfully As String
        Get
            Return ResourceManager.GetString("SydadexServerParameterHasBeenInstalledSuccessfully", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexSqlEditor As String
        Get
            Return ResourceManager.GetString("SydadexSqlEditor", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexSqlExpression As String
        Get
            Return ResourceManager.GetString("SydadexSqlExpression", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' If the stored entry spans several lines, its line breaks are kept in the returned string. A
    ''' control that shows it has to allow multiple lines, or the later lines will not be visible.
    ''' </summary>
    Public Shared ReadOnly Property SydadexUsesOpenSourceSoftwareAndThirdPartyApplications As String
        Get
            Return ResourceManager.GetString("SydadexUsesOpenSourceSoftwareAndThirdPartyApplications", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexWebPage As String
        Get
            Return ResourceManager.GetString("SydadexWebPage", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexWebServer As String
        Get
            Return ResourceManager.GetString("SydadexWebServer", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property SydadexXmlSiteParenthesesDiscontinued As String
        Get
            Return ResourceManager.GetString("SydadexXmlSiteParenthesesDiscontinued", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CssSelectorAbsentOrBadlyDefined As String
        Get
            Return ResourceManager.GetString("CssSelectorAbsentOrBadlyDefined", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CsvFiles As String
        Get
            Return ResourceManager.GetString("CsvFiles", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Country names such as Cuba, Cyprus, Denmark and DominicanRepublic live in the same key space
    ''' as interface texts. A resource file holds one value per key, so a later interface text with
    ''' one of these names would clash with the country entry.
    ''' </summary>
    Public Shared ReadOnly Property Cuba As String
        Get
            Return ResourceManager.GetString("Cuba", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Cube and Cubes are separate keys, and the lookup does no pluralization. Choosing the form
    ''' for a count is left to the caller, for example Cube for 1 and Cubes for 2. Languages with
    ''' more plural forms than two get no extra help from this class.
    ''' </summary>
    Public Shared ReadOnly Property Cube As String
        Get
            Return ResourceManager.GetString("Cube", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CubeElementProperties As String
        Get
            Return ResourceManager.GetString("CubeElementProperties", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CubeFolderColon As String
        Get
            Return ResourceManager.GetString("CubeFolderColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CubeGeneration As String
        Get
            Return ResourceManager.GetString("CubeGeneration", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CubeProperties As String
        Get
            Return ResourceManager.GetString("CubeProperties", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Cubes As String
        Get
            Return ResourceManager.GetString("Cubes", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Text placed in an exception message is fixed in the language that was current when the
    ''' exception was built. A handler on a thread with another culture still sees that original
    ''' language.
    ''' </summary>
    Public Shared ReadOnly Property CubeWithUnknownColumnsExceptionMessage As String
        Get
            Return ResourceManager.GetString("CubeWithUnknownColumnsExceptionMessage", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CumulativeSum As String
        Get
            Return ResourceManager.GetString("CumulativeSum", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' If the stored text is used as a composite format string, a literal percent sign in it needs
    ''' no escaping. Only braces have special meaning to String.Format.
    ''' </summary>
    Public Shared ReadOnly Property CumulativeSumPercentageBetweenParentheses As String
        Get
            Return ResourceManager.GetString("CumulativeSumPercentageBetweenParentheses", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Currency As String
        Get
            Return ResourceManager.GetString("Currency", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CurrencyColon As String
        Get
            Return ResourceManager.GetString("CurrencyColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CurrentLocationColon As String
        Get
            Return ResourceManager.GetString("CurrentLocationColon", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This is the longest key in the class and is matched as a whole. Even a one-letter difference
    ''' between the property name and the resource entry produces a lookup miss, not an error at
    ''' build time.
    ''' </summary>
    Public Shared ReadOnly Property CurrentlyItIsNotPossibleToModifyDefaultIconsOfConditionalFormatsThisConditionalFormatMustBeDeletedIntColumnParameterBetweenParenthesesInOrderToSaveThisDocument As String
        Get
            Return ResourceManager.GetString("CurrentlyItIsNotPossibleToModifyDefaultIconsOfConditionalFormatsThisConditionalFormatMustBeDeletedIntColumnParameterBetweenParenthesesInOrderToSaveThisDocument", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CurrentlyOnlyCompressedCopiesSupported As String
        Get
            Return ResourceManager.GetString("CurrentlyOnlyCompressedCopiesSupported", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CurrentVersionColon As String
        Get
            Return ResourceManager.GetString("CurrentVersionColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Custom As String
        Get
            Return ResourceManager.GetString("Custom", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Customer As String
        Get
            Return ResourceManager.GetString("Customer", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomerColon As String
        Get
            Return ResourceManager.GetString("CustomerColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Customers As String
        Get
            Return ResourceManager.GetString("Customers", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomMapAttributeHasNotBeenConfigured As String
        Get
            Return ResourceManager.GetString("CustomMapAttributeHasNotBeenConfigured", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomMapColon As String
        Get
            Return ResourceManager.GetString("CustomMapColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomNumericFormatStrings As String
        Get
            Return ResourceManager.GetString("CustomNumericFormatStrings", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomPopupWindow As String
        Get
            Return ResourceManager.GetString("CustomPopupWindow", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomQueryOfValuesColon As String
        Get
            Return ResourceManager.GetString("CustomQueryOfValuesColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property CustomSql As String
        Get
            Return ResourceManager.GetString("CustomSql", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Cyprus As String
        Get
            Return ResourceManager.GetString("Cyprus", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DashboardOpeningDiscarded As String
        Get
            Return ResourceManager.GetString("DashboardOpeningDiscarded", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Data and Database are distinct keys. GetString matches the whole name, so Data never returns
    ''' the Database entry even though one name begins with the other.
    ''' </summary>
    Public Shared ReadOnly Property Data As String
        Get
            Return ResourceManager.GetString("Data", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Database As String
        Get
            Return ResourceManager.GetString("Database", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatabaseColon As String
        Get
            Return ResourceManager.GetString("DatabaseColon", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Keys in this class mix DataBase and Database in their casing. The lookup uses the casing
    ''' shown, and resource name matching is case-sensitive unless IgnoreCase is set on the manager.
    ''' Normalizing the casing therefore means renaming the resource entries as well.
    ''' </summary>
    Public Shared ReadOnly Property DataBaseConnectionNotExistsParameter As String
        Get
            Return ResourceManager.GetString("DataBaseConnectionNotExistsParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatabaseParameter As String
        Get
            Return ResourceManager.GetString("DatabaseParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataBaseParameterBetweenQuotesHasBeenDeleted As String
        Get
            ' If the database name passed in itself contains a quote character, it is inserted
            ' verbatim. String.Format does not escape quotes, so the result can show doubled or
            ' unbalanced quotes.
            Return ResourceManager.GetString("DataBaseParameterBetweenQuotesHasBeenDeleted", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataBasePatternBetweenParenthesesColon As String
        Get
            Return ResourceManager.GetString("DataBasePatternBetweenParenthesesColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatabaseRestorationHasBeenCompleted As String
        Get
            Return ResourceManager.GetString("DatabaseRestorationHasBeenCompleted", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataInput As String
        Get
            Return ResourceManager.GetString("DataInput", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataInputColumn As String
        Get
            Return ResourceManager.GetString("DataInputColumn", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataProfile As String
        Get
            Return ResourceManager.GetString("DataProfile", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatasetLocationNotSpecified As String
        Get
            Return ResourceManager.GetString("DatasetLocationNotSpecified", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatasetRead As String
        Get
            Return ResourceManager.GetString("DatasetRead", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataSourceIsNotInformed As String
        Get
            Return ResourceManager.GetString("DataSourceIsNotInformed", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataTypeColon As String
        Get
            Return ResourceManager.GetString("DataTypeColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DataTypeColonParameter As String
        Get
            ' With a Type argument, String.Format calls its ToString. For example,
            ' String.Format(text, GetType(Integer)) inserts System.Int32, not the Visual Basic
            ' keyword Integer.
            Return ResourceManager.GetString("DataTypeColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DateAndTime As String
        Get
            Return ResourceManager.GetString("DateAndTime", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DateColon As String
        Get
            Return ResourceManager.GetString("DateColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DatePicker As String
        Get
            Return ResourceManager.GetString("DatePicker", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Day As String
        Get
            ' Day returns only the translated word. It has no link to the day names that
            ' culture-aware DateTime formatting produces, and the two can differ in spelling or
            ' case.
            Return ResourceManager.GetString("Day", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DebugInformation As String
        Get
            Return ResourceManager.GetString("DebugInformation", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Decompressing As String
        Get
            Return ResourceManager.GetString("Decompressing", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultAggregationColon As String
        Get
            Return ResourceManager.GetString("DefaultAggregationColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultCatalogColon As String
        Get
            Return ResourceManager.GetString("DefaultCatalogColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultColumnFilterTypeColon As String
        Get
            Return ResourceManager.GetString("DefaultColumnFilterTypeColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultConnection As String
        Get
            Return ResourceManager.GetString("DefaultConnection", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultConnectionForLoadsColon As String
        Get
            Return ResourceManager.GetString("DefaultConnectionForLoadsColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultCredentials As String
        Get
            Return ResourceManager.GetString("DefaultCredentials", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultServer As String
        Get
            Return ResourceManager.GetString("DefaultServer", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultValue As String
        Get
            Return ResourceManager.GetString("DefaultValue", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DefaultValueColon As String
        Get
            Return ResourceManager.GetString("DefaultValueColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Definition As String
        Get
            Return ResourceManager.GetString("Definition", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Delete As String
        Get
            Return ResourceManager.GetString("Delete", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteAllColumns As String
        Get
            Return ResourceManager.GetString("DeleteAllColumns", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteColumn As String
        Get
            Return ResourceManager.GetString("DeleteColumn", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteCredentials As String
        Get
            Return ResourceManager.GetString("DeleteCredentials", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' DeleteDatabaseParenthesesDropDatabase, DeleteTableAndDependences and DropTableAndDependences
    ''' are separate keys with separate translations. Each caller gets the wording of the key it
    ''' names, so swapping one for another changes what the user reads.
    ''' </summary>
    Public Shared ReadOnly Property DeleteDatabaseParenthesesDropDatabase As String
        Get
            Return ResourceManager.GetString("DeleteDatabaseParenthesesDropDatabase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeletedFileParameterBetweenAccents As String
        Get
            Return ResourceManager.GetString("DeletedFileParameterBetweenAccents", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteDirectoryConfirmation As String
        Get
            Return ResourceManager.GetString("DeleteDirectoryConfirmation", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Each of these getters only returns text, and none of them deletes anything. Reading a Delete
    ''' property has no side effect beyond the resource lookup.
    ''' </summary>
    Public Shared ReadOnly Property DeleteEnvironment As String
        Get
            Return ResourceManager.GetString("DeleteEnvironment", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' A confirmation text is returned as a plain string. Which buttons a dialog offers, and what
    ''' happens on each answer, are not affected by the wording any translation gives here.
    ''' </summary>
    Public Shared ReadOnly Property DeleteFileConfirmation As String
        Get
            Return ResourceManager.GetString("DeleteFileConfirmation", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteFilter As String
        Get
            Return ResourceManager.GetString("DeleteFilter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteJoin As String
        Get
            Return ResourceManager.GetString("DeleteJoin", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteParameterColumns As String
        Get
            Return ResourceManager.GetString("DeleteParameterColumns", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteParameterRelationships As String
        Get
            Return ResourceManager.GetString("DeleteParameterRelationships", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This key and DeleteParameterColumns differ only by Parentheses. With String.Format(text, 3),
    ''' the number 3 goes wherever each translation puts {0}, and the two entries may place it
    ''' differently.
    ''' </summary>
    Public Shared ReadOnly Property DeleteParenthesesParameterColumns As String
        Get
            Return ResourceManager.GetString("DeleteParenthesesParameterColumns", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteReport As String
        Get
            Return ResourceManager.GetString("DeleteReport", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteRow As String
        Get
            Return ResourceManager.GetString("DeleteRow", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteRuleColonParameter As String
        Get
            Return ResourceManager.GetString("DeleteRuleColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteSelected As String
        Get
            Return ResourceManager.GetString("DeleteSelected", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteSelection As String
        Get
            Return ResourceManager.GetString("DeleteSelection", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeleteTableAndDependences As String
        Get
            Return ResourceManager.GetString("DeleteTableAndDependences", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeletionDateColon As String
        Get
            Return ResourceManager.GetString("DeletionDateColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Denied As String
        Get
            Return ResourceManager.GetString("Denied", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Denmark As String
        Get
            Return ResourceManager.GetString("Denmark", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Deny and Denied are different entries. A typo between them in a caller still compiles,
    ''' because both properties exist, and shows the other word in every language.
    ''' </summary>
    Public Shared ReadOnly Property Deny As String
        Get
            Return ResourceManager.GetString("Deny", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeployTableParameter As String
        Get
            Return ResourceManager.GetString("DeployTableParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Descending As String
        Get
            Return ResourceManager.GetString("Descending", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DescriptionColon As String
        Get
            Return ResourceManager.GetString("DescriptionColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Design As String
        Get
            Return ResourceManager.GetString("Design", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' DestinationAmazonBucketMustBeSpecified and DestinationBucketMustBeSpecified are two
    ''' independent entries. Each language file must supply both for either message to appear in
    ''' that language.
    ''' </summary>
    Public Shared ReadOnly Property DestinationAmazonBucketMustBeSpecified As String
        Get
            Return ResourceManager.GetString("DestinationAmazonBucketMustBeSpecified", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationBucketMustBeSpecified As String
        Get
            Return ResourceManager.GetString("DestinationBucketMustBeSpecified", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationDirectoryMustBeSpecified As String
        Get
            Return ResourceManager.GetString("DestinationDirectoryMustBeSpecified", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationFolderCannotBeInsideSourceFolder As String
        Get
            Return ResourceManager.GetString("DestinationFolderCannotBeInsideSourceFolder", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationTableColonParameter As String
        Get
            Return ResourceManager.GetString("DestinationTableColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationTableMustBeSpecifiedIntoTargetTableTag As String
        Get
            ' This getter performs no check of any tag or table. It only returns the message text
            ' for the condition named in its key.
            Return ResourceManager.GetString("DestinationTableMustBeSpecifiedIntoTargetTableTag", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DestinationTableName As String
        Get
            Return ResourceManager.GetString("DestinationTableName", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Details As String
        Get
            Return ResourceManager.GetString("Details", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DetailTableColon As String
        Get
            Return ResourceManager.GetString("DetailTableColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeveloperMode As String
        Get
            Return ResourceManager.GetString("DeveloperMode", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeviceIdentification As String
        Get
            Return ResourceManager.GetString("DeviceIdentification", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DeviceIdentifierColonParameter As String
        Get
            ' A Guid argument in a plain {0} formats with its default pattern of 32 hexadecimal
            ' digits in five hyphen-separated groups. A specifier in the stored text, such as
            ' {0:N}, changes that to 32 digits with no hyphens.
            Return ResourceManager.GetString("DeviceIdentifierColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Diagram As String
        Get
            Return ResourceManager.GetString("Diagram", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DirectoryNotFoundExceptionMessage As String
        Get
            Return ResourceManager.GetString("DirectoryNotFoundExceptionMessage", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' This message and DirectoryNotFoundExceptionMessage are separate entries. Which one a user
    ''' reads depends only on which property the reporting code reads.
    ''' </summary>
    Public Shared ReadOnly Property DirectoryNotFoundOrNotAccessibleExceptionMessage As String
        Get
            Return ResourceManager.GetString("DirectoryNotFoundOrNotAccessibleExceptionMessage", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DirectoryToUploadMustBeDefined As String
        Get
            Return ResourceManager.GetString("DirectoryToUploadMustBeDefined", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' Disable and Disabled are separate keys whose names differ by one letter. Using one in place
    ''' of the other compiles and shows the other word in every language.
    ''' </summary>
    Public Shared ReadOnly Property Disable As String
        Get
            Return ResourceManager.GetString("Disable", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Disabled As String
        Get
            Return ResourceManager.GetString("Disabled", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DisableParenthesesParameterColumns As String
        Get
            Return ResourceManager.GetString("DisableParenthesesParameterColumns", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DiscardChanges As String
        Get
            Return ResourceManager.GetString("DiscardChanges", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Disconnect As String
        Get
            Return ResourceManager.GetString("Disconnect", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DisconnectedFromTheDatabase As String
        Get
            Return ResourceManager.GetString("DisconnectedFromTheDatabase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Display As String
        Get
            Return ResourceManager.GetString("Display", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DisplayReport As String
        Get
            Return ResourceManager.GetString("DisplayReport", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DisplaysTheApplicationConfiguration As String
        Get
            Return ResourceManager.GetString("DisplaysTheApplicationConfiguration", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DisplaysThisHelp As String
        Get
            Return ResourceManager.GetString("DisplaysThisHelp", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Distinct As String
        Get
            Return ResourceManager.GetString("Distinct", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' A plain {0} writes 1000 as 1000. A format item such as {0:N0} in the stored text adds the
    ''' current culture's group separator, giving 1,000 under en-US or 1.000 under de-DE.
    ''' </summary>
    Public Shared ReadOnly Property DivideByParameter As String
        Get
            Return ResourceManager.GetString("DivideByParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Document As String
        Get
            Return ResourceManager.GetString("Document", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Documentation As String
        Get
            Return ResourceManager.GetString("Documentation", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentationFilesLocationColon As String
        Get
            Return ResourceManager.GetString("DocumentationFilesLocationColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentationNotConfiguredOnThisCatalog As String
        Get
            Return ResourceManager.GetString("DocumentationNotConfiguredOnThisCatalog", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentationUrlBetweenParenthesesColon As String
        Get
            Return ResourceManager.GetString("DocumentationUrlBetweenParenthesesColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentColon As String
        Get
            Return ResourceManager.GetString("DocumentColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentLocation As String
        Get
            Return ResourceManager.GetString("DocumentLocation", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentNameColon As String
        Get
            Return ResourceManager.GetString("DocumentNameColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentProperties As String
        Get
            Return ResourceManager.GetString("DocumentProperties", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentsDirectory As String
        Get
            Return ResourceManager.GetString("DocumentsDirectory", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentTypeColon As String
        Get
            Return ResourceManager.GetString("DocumentTypeColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoesNotExistsSelectedProject As String
        Get
            Return ResourceManager.GetString("DoesNotExistsSelectedProject", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DomainColon As String
        Get
            Return ResourceManager.GetString("DomainColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DominicanRepublic As String
        Get
            Return ResourceManager.GetString("DominicanRepublic", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoNotFilterOnThisSheet As String
        Get
            Return ResourceManager.GetString("DoNotFilterOnThisSheet", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' DoNotUpperCase and DoUpperCase are opposite entries. The getter does no case conversion, so
    ''' each returns exactly the casing stored in its language file.
    ''' </summary>
    Public Shared ReadOnly Property DoNotUpperCase As String
        Get
            Return ResourceManager.GetString("DoNotUpperCase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Donut As String
        Get
            Return ResourceManager.GetString("Donut", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The keys starting with DoubleHyphen are separate entries despite the shared prefix. Each one
    ''' is resolved on its own, so a language file that provides only some of them mixes languages
    ''' for the rest.
    ''' </summary>
    Public Shared ReadOnly Property DoubleHyphenEndTimeColonParameter As String
        Get
            ' A plain {0} renders a DateTime with the current culture's general pattern, which
            ' includes both date and time. A quarter past two in the afternoon appears as 2:15:00
            ' PM under en-US and 14:15:00 under es-ES, each preceded by the date.
            Return ResourceManager.GetString("DoubleHyphenEndTimeColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoubleHyphenNumberOfRecordsColonParameter As String
        Get
            Return ResourceManager.GetString("DoubleHyphenNumberOfRecordsColonParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoubleHyphenParameter As String
        Get
            Return ResourceManager.GetString("DoubleHyphenParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoubleHyphenStartTimeColonParameter As String
        Get
            Return ResourceManager.GetString("DoubleHyphenStartTimeColonParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' String.Format without a provider formats numbers with CurrentCulture, not with the culture
    ''' the text was looked up in. A Double of 1.5 seconds prints as 1.5 under en-US and 1,5 under
    ''' es-ES, even when the text itself came from another language.
    ''' </summary>
    Public Shared ReadOnly Property DoubleHyphenTotalTimeColonParameterSeconds As String
        Get
            Return ResourceManager.GetString("DoubleHyphenTotalTimeColonParameterSeconds", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DoUpperCase As String
        Get
            Return ResourceManager.GetString("DoUpperCase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Down As String
        Get
            Return ResourceManager.GetString("Down", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Download As String
        Get
            Return ResourceManager.GetString("Download", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadColon As String
        Get
            Return ResourceManager.GetString("DownloadColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadComplete As String
        Get
            Return ResourceManager.GetString("DownloadComplete", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadDirectory As String
        Get
            Return ResourceManager.GetString("DownloadDirectory", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadDirectoryColon As String
        Get
            Return ResourceManager.GetString("DownloadDirectoryColon", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' For example, String.Format(text, 2048, 15) fills {0} with 2048 and {1} with 15. The byte and
    ''' millisecond figures are whatever numbers the caller passes, and no unit conversion happens
    ''' here.
    ''' </summary>
    Public Shared ReadOnly Property DownloadedParameterBytesParenthesesParameterMilliseconds As String
        Get
            Return ResourceManager.GetString("DownloadedParameterBytesParenthesesParameterMilliseconds", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadFolderMustBeDefined As String
        Get
            Return ResourceManager.GetString("DownloadFolderMustBeDefined", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadingDatabase As String
        Get
            Return ResourceManager.GetString("DownloadingDatabase", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadOfParameterIntoParameterBetweenQuotesStarts As String
        Get
            ' Passing the two arguments in reverse order compiles and runs without error, putting
            ' the target where the source should be. String.Format checks only that enough
            ' arguments exist, not what they mean.
            Return ResourceManager.GetString("DownloadOfParameterIntoParameterBetweenQuotesStarts", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DownloadSizeColon As String
        Get
            Return ResourceManager.GetString("DownloadSizeColon", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DragHereToCreateAFilter As String
        Get
            Return ResourceManager.GetString("DragHereToCreateAFilter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DragHereToCreateASheetFilter As String
        Get
            Return ResourceManager.GetString("DragHereToCreateASheetFilter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DragToTheRightPanelTheColumnsByWhichWantSortTheQuery As String
        Get
            Return ResourceManager.GetString("DragToTheRightPanelTheColumnsByWhichWantSortTheQuery", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DropDownSelector As String
        Get
            Return ResourceManager.GetString("DropDownSelector", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DropProcedureParameter As String
        Get
            Return ResourceManager.GetString("DropProcedureParameter", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DropTableAndDependences As String
        Get
            Return ResourceManager.GetString("DropTableAndDependences", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DropTableParameter As String
        Get
            Return ResourceManager.GetString("DropTableParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' These Drop getters return display text only. Nothing in this class builds or runs a
    ''' statement.
    ''' </summary>
    Public Shared ReadOnly Property DropViewParameter As String
        Get
            Return ResourceManager.GetString("DropViewParameter", resourceCulture)
        End Get
    End Property
    ''' <summary>
    ''' The Duplicate keys (DuplicateEnvironment, DuplicateItem, DuplicatePanel, DuplicateReport and
    ''' DuplicateSheet) each need their own entry per language. None of them falls back to another
    ''' key in this list.
    ''' </summary>
    Public Shared ReadOnly Property DuplicateEnvironment As String
        Get
            Return ResourceManager.GetString("DuplicateEnvironment", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DuplicateItem As String
        Get
            Return ResourceManager.GetString("DuplicateItem", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DuplicatePanel As String
        Get
            Return ResourceManager.GetString("DuplicatePanel", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DuplicateReport As String
        Get
            Return ResourceManager.GetString("DuplicateReport", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DuplicateSheet As String
        Get
            ' The returned text differs by language. A comparison of it with a fixed literal
            ' succeeds only in the language that literal was written in.
            Return ResourceManager.GetString("DuplicateSheet", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property Duration As String
        Get
            Return ResourceManager.GetString("Duration", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DuringTestsNotPublished As String
        Get
            Return ResourceManager.GetString("DuringTestsNotPublished", resourceCulture)
        End Get
    End Property
    Public Shared ReadOnly Property DynamicTable As String
        Get
            ' An entry that exists in a language file but has no property here causes no error. It
            ' can still be read through the manager by its name, but no property in this class
            ' reads it.
            Return ResourceManager.GetString("DynamicTable", resourceCulture)
        End Get
    End Property
#End Region

End Class
End Namespace
