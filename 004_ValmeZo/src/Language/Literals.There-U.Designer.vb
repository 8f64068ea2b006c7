Namespace Language
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Class Literals
        
        '''<summary>
        '''  Looks up a localized string similar to There is some error in the join definition.
        '''</summary>
        Public Shared ReadOnly Property ThereIsSomeErrorInTheJoinDefinition() As String
            Get
                Return ResourceManager.GetString("ThereIsSomeErrorInTheJoinDefinition", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The release file is only updated in deploy.msi (all uppercase).
        '''</summary>
        Public Shared ReadOnly Property TheReleaseFileIsOnlyUpdatedInDeployMsiAllUpperCase() As String
            Get
                Return ResourceManager.GetString("TheReleaseFileIsOnlyUpdatedInDeployMsiAllUpperCase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The release mode has not been set.
        '''</summary>
        Public Shared ReadOnly Property TheReleaseModeHasNotBeenSet() As String
            Get
                Return ResourceManager.GetString("TheReleaseModeHasNotBeenSet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The RELEASES file has not been modified.
        '''</summary>
        Public Shared ReadOnly Property TheReleasesFileHasNotBeenModified() As String
            Get
                Return ResourceManager.GetString("TheReleasesFileHasNotBeenModified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The report does not have a valid format.
        '''</summary>
        Public Shared ReadOnly Property TheReportDoesNotHaveAValidFormat() As String
            Get
                Return ResourceManager.GetString("TheReportDoesNotHaveAValidFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The reports do not use the same catalogs.
        '''</summary>
        Public Shared ReadOnly Property TheReportsDoNotUseTheSameCatalogs() As String
            Get
                Return ResourceManager.GetString("TheReportsDoNotUseTheSameCatalogs", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The report will be imported in an unexpected place..
        '''</summary>
        Public Shared ReadOnly Property TheReportWillBeImportedInAnUnexpectedPlace() As String
            Get
                Return ResourceManager.GetString("TheReportWillBeImportedInAnUnexpectedPlace", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The request to the parameter (between parentheses) was resolved with the code: : {0}.
        '''</summary>
        Public Shared ReadOnly Property TheRequestToParameterBetweenParenthesesWasResolvedWithTheCodeColonParameterParameter() As String
            Get
                Return ResourceManager.GetString("TheRequestToParameterBetweenParenthesesWasResolvedWithTheCodeColonParameterParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error drawing the chart: .
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorDrawingTheChartColon() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorDrawingTheChartColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error drawing the chart labels: .
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorDrawingTheChartLabelsColon() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorDrawingTheChartLabelsColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error during object verification.
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorDuringObjectVerification() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorDuringObjectVerification", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error finalizing the chart: .
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorFinalizingTheChartColon() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorFinalizingTheChartColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error renaming the file: {0}.
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorRenamingTheFileColonParameter() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorRenamingTheFileColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was an error updating the chart. Developers have already been notified..
        '''</summary>
        Public Shared ReadOnly Property ThereWasAnErrorUpdatingTheChartDevelopersAlreadyNotified() As String
            Get
                Return ResourceManager.GetString("ThereWasAnErrorUpdatingTheChartDevelopersAlreadyNotified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was a problem getting the data from the source file.
        '''</summary>
        Public Shared ReadOnly Property ThereWasAProblemGettingTheDataFromParameter() As String
            Get
                Return ResourceManager.GetString("ThereWasAProblemGettingTheDataFromParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to There was a problem while registering. Check your internet connection or contact the Sydadex support responsible for you..
        '''</summary>
        Public Shared ReadOnly Property ThereWasAProblemWhileRegisteringCheckInternetOrContactSydadex() As String
            Get
                Return ResourceManager.GetString("ThereWasAProblemWhileRegisteringCheckInternetOrContactSydadex", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The sample database is being downloaded... .
        '''</summary>
        Public Shared ReadOnly Property TheSampleDatabaseIsBeingDownloaded() As String
            Get
                Return ResourceManager.GetString("TheSampleDatabaseIsBeingDownloaded", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The searched record does not exists:{0}.
        '''</summary>
        Public Shared ReadOnly Property TheSearchedRecordDoesNotExistsParameter() As String
            Get
                Return ResourceManager.GetString("TheSearchedRecordDoesNotExistsParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to These columns together.
        '''</summary>
        Public Shared ReadOnly Property TheseColumnsTogether() As String
            Get
                Return ResourceManager.GetString("TheseColumnsTogether", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The selected directory does not exists.
        '''</summary>
        Public Shared ReadOnly Property TheSelectedDirectoryDoesNotExists() As String
            Get
                Return ResourceManager.GetString("TheSelectedDirectoryDoesNotExists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The selected directory is already a web directory.
        '''</summary>
        Public Shared ReadOnly Property TheSelectedDirectoryIsAlreadyAWebDirectory() As String
            Get
                Return ResourceManager.GetString("TheSelectedDirectoryIsAlreadyAWebDirectory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The selected file does not contain any report.
        '''</summary>
        Public Shared ReadOnly Property TheSelectedFileDoesNotContainAnyReport() As String
            Get
                Return ResourceManager.GetString("TheSelectedFileDoesNotContainAnyReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The selected file is the same one currently open.
        '''</summary>
        Public Shared ReadOnly Property TheSelectedFileIsTheSameOneCurrentlyOpen() As String
            Get
                Return ResourceManager.GetString("TheSelectedFileIsTheSameOneCurrentlyOpen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The selection must be a database table..
        '''</summary>
        Public Shared ReadOnly Property TheSelectionMustBeADatabaseTable() As String
            Get
                Return ResourceManager.GetString("TheSelectionMustBeADatabaseTable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The serie must have a code.
        '''</summary>
        Public Shared ReadOnly Property TheSerieMustHaveACode() As String
            Get
                Return ResourceManager.GetString("TheSerieMustHaveACode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The server is working correctly.
        '''</summary>
        Public Shared ReadOnly Property TheServerIsWorkingCorrectly() As String
            Get
                Return ResourceManager.GetString("TheServerIsWorkingCorrectly", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The sheet parameter has already been initialized.
        '''</summary>
        Public Shared ReadOnly Property TheSheetParameterHasAlreadyBeenInitialized() As String
            Get
                Return ResourceManager.GetString("TheSheetParameterHasAlreadyBeenInitialized", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The source excel file not exists...
        '''</summary>
        Public Shared ReadOnly Property TheSourceExcelFileNotExists() As String
            Get
                Return ResourceManager.GetString("TheSourceExcelFileNotExists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The source table and destination table fields must be filled both or empty both.
        '''</summary>
        Public Shared ReadOnly Property TheSourceTableAndDestinationTableFieldsMustBeFilledBothOrEmptyBoth() As String
            Get
                Return ResourceManager.GetString("TheSourceTableAndDestinationTableFieldsMustBeFilledBothOrEmptyBoth", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The specfied directory does not exists: {0}.
        '''</summary>
        Public Shared ReadOnly Property TheSpecfiedDirectoryDoesNotExistsParameterBetweenParentheses() As String
            Get
                Return ResourceManager.GetString("TheSpecfiedDirectoryDoesNotExistsParameterBetweenParentheses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The specified directory does exists.
        '''</summary>
        Public Shared ReadOnly Property TheSpecifiedDirectoryDoesExists() As String
            Get
                Return ResourceManager.GetString("TheSpecifiedDirectoryDoesExists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The specified directory does not exists.
        '''</summary>
        Public Shared ReadOnly Property TheSpecifiedDirectoryDoesNotExists() As String
            Get
                Return ResourceManager.GetString("TheSpecifiedDirectoryDoesNotExists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The specified server url is not valid.
        '''</summary>
        Public Shared ReadOnly Property TheSpecifiedServerUrlIsNotValid() As String
            Get
                Return ResourceManager.GetString("TheSpecifiedServerUrlIsNotValid", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The SQL statement is correct.
        '''</summary>
        Public Shared ReadOnly Property TheSQLStatementIsCorrect() As String
            Get
                Return ResourceManager.GetString("TheSQLStatementIsCorrect", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The static web generation has started.
        '''</summary>
        Public Shared ReadOnly Property TheStaticWebGenerationHasStarted() As String
            Get
                Return ResourceManager.GetString("TheStaticWebGenerationHasStarted", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The structure of the table (parameter between parentheses) has been updated.
        '''</summary>
        Public Shared ReadOnly Property TheStructureOfTheTableParameterBetweenParenthesesHasBeenUpdated() As String
            Get
                Return ResourceManager.GetString("TheStructureOfTheTableParameterBetweenParenthesesHasBeenUpdated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The table has the correct  structure.
        '''</summary>
        Public Shared ReadOnly Property TheTableHasTheCorrectStructure() As String
            Get
                Return ResourceManager.GetString("TheTableHasTheCorrectStructure", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The table is materializing....
        '''</summary>
        Public Shared ReadOnly Property TheTableIsMaterializing() As String
            Get
                Return ResourceManager.GetString("TheTableIsMaterializing", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The table (parameter between quotes) is not found in any diagram..
        '''</summary>
        Public Shared ReadOnly Property TheTableParameterBetweenQuotesIsNotFoundInAnyDiagram() As String
            Get
                Return ResourceManager.GetString("TheTableParameterBetweenQuotesIsNotFoundInAnyDiagram", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The table (parameter between quotes) not have records. Bulk copy is omited..
        '''</summary>
        Public Shared ReadOnly Property TheTableParameterBetweenQuotesNotHaveRecordsBulkIsOmited() As String
            Get
                Return ResourceManager.GetString("TheTableParameterBetweenQuotesNotHaveRecordsBulkIsOmited", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The table structure does not correspond with the one at the database....
        '''</summary>
        Public Shared ReadOnly Property TheTableStructureDoesNotCorrespondWithTheOneAtTheDatabase() As String
            Get
                Return ResourceManager.GetString("TheTableStructureDoesNotCorrespondWithTheOneAtTheDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The text has been copied to clipboard.
        '''</summary>
        Public Shared ReadOnly Property TheTextHasBeenCopiedToClipboard() As String
            Get
                Return ResourceManager.GetString("TheTextHasBeenCopiedToClipboard", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The theme assembly has not been generated.
        '''</summary>
        Public Shared ReadOnly Property TheThemeAssemblyHasNotBeenGenerated() As String
            Get
                Return ResourceManager.GetString("TheThemeAssemblyHasNotBeenGenerated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The translation might be obsolete.
        '''</summary>
        Public Shared ReadOnly Property TheTranslationMightBeObsolete() As String
            Get
                Return ResourceManager.GetString("TheTranslationMightBeObsolete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The TRX file of results has not been created:.
        '''</summary>
        Public Shared ReadOnly Property TheTrxFileOfResultsHasNotBeenCreatedColon() As String
            Get
                Return ResourceManager.GetString("TheTrxFileOfResultsHasNotBeenCreatedColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The type parameter between parenthesis is not enumeration.
        '''</summary>
        Public Shared ReadOnly Property TheTypeParameterBetweenParenthesesIsNotEnumeration() As String
            Get
                Return ResourceManager.GetString("TheTypeParameterBetweenParenthesesIsNotEnumeration", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The update will be installed then next time you start {0}..
        '''</summary>
        Public Shared ReadOnly Property TheUpdateWillBeInstalledThenextTimeYouStartParameter() As String
            Get
                Return ResourceManager.GetString("TheUpdateWillBeInstalledThenextTimeYouStartParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The upgrade code has not been set.
        '''</summary>
        Public Shared ReadOnly Property TheUpgradeCodeHasNotBeenSet() As String
            Get
                Return ResourceManager.GetString("TheUpgradeCodeHasNotBeenSet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The user groups cache has been cleared.
        '''</summary>
        Public Shared ReadOnly Property TheUserGroupsCacheHasBeenCleared() As String
            Get
                Return ResourceManager.GetString("TheUserGroupsCacheHasBeenCleared", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The user name must be entered.
        '''</summary>
        Public Shared ReadOnly Property TheUserNameMustBeEntered() As String
            Get
                Return ResourceManager.GetString("TheUserNameMustBeEntered", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The users cache of Active Directory, what was valid since {0} has been cleared..
        '''</summary>
        Public Shared ReadOnly Property TheUsersCacheOfActiveDirectoryWhatWasValidSinceParameterHasBeenCleared() As String
            Get
                Return ResourceManager.GetString("TheUsersCacheOfActiveDirectoryWhatWasValidSinceParameterHasBeenCleared", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The uses does not belong to any group.
        '''</summary>
        Public Shared ReadOnly Property TheUsesDoesNotBelongToAnyGroup() As String
            Get
                Return ResourceManager.GetString("TheUsesDoesNotBelongToAnyGroup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The visualization mode (parameter) has not been implemented.
        '''</summary>
        Public Shared ReadOnly Property TheVisualizationModeParameterHasNotBeenImplemented() As String
            Get
                Return ResourceManager.GetString("TheVisualizationModeParameterHasNotBeenImplemented", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The WHERE clause cannot be empty.
        '''</summary>
        Public Shared ReadOnly Property TheWhereClauseCannotBeEmpty() As String
            Get
                Return ResourceManager.GetString("TheWhereClauseCannotBeEmpty", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The wixobj file has not been generated.
        '''</summary>
        Public Shared ReadOnly Property TheWixobjFileHasNotBeenGenerated() As String
            Get
                Return ResourceManager.GetString("TheWixobjFileHasNotBeenGenerated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The WXS file has not been generated.
        '''</summary>
        Public Shared ReadOnly Property TheWxsFileHasNotBeenGenerated() As String
            Get
                Return ResourceManager.GetString("TheWxsFileHasNotBeenGenerated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The YAML header of the resource header obtained from the document is not correct ({}.
        '''</summary>
        Public Shared ReadOnly Property TheYamlHeaderOfResourceHeaderNotCorrectParameterBetweenParenthesesAndSquareBrackets() As String
            Get
                Return ResourceManager.GetString("TheYamlHeaderOfResourceHeaderNotCorrectParameterBetweenParenthesesAndSquareBrackets", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The zip not contains compressed folder: {0}.
        '''</summary>
        Public Shared ReadOnly Property TheZipNotContainsCompressedFolderParameterBetweenParentheses() As String
            Get
                Return ResourceManager.GetString("TheZipNotContainsCompressedFolderParameterBetweenParentheses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This action does not contain any property that could be modified..
        '''</summary>
        Public Shared ReadOnly Property ThisActionDoesNotContainAnyPropertyThatCouldBeModified() As String
            Get
                Return ResourceManager.GetString("ThisActionDoesNotContainAnyPropertyThatCouldBeModified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This catalogue does not have any snowflake formed by a base table and one or more joined tables..
        '''</summary>
        Public Shared ReadOnly Property ThisCatalogDoesNotHaveAnySnowflake() As String
            Get
                Return ResourceManager.GetString("ThisCatalogDoesNotHaveAnySnowflake", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This chart can only be constructed from a geographical dimension and an indicator. {0}.
        '''</summary>
        Public Shared ReadOnly Property ThisChartCanOnlyBeConstructedFromAGrographicalDimensionAndAnIndicator() As String
            Get
                Return ResourceManager.GetString("ThisChartCanOnlyBeConstructedFromAGrographicalDimensionAndAnIndicator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This chart only allows one indicator.
        '''</summary>
        Public Shared ReadOnly Property ThisChartOnlyAllowsOneIndicator() As String
            Get
                Return ResourceManager.GetString("ThisChartOnlyAllowsOneIndicator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This chart requires an indicator.
        '''</summary>
        Public Shared ReadOnly Property ThisChartRequiresAnIndicator() As String
            Get
                Return ResourceManager.GetString("ThisChartRequiresAnIndicator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This chart requires at least one dimension.
        '''</summary>
        Public Shared ReadOnly Property ThisChartRequiresAtLeastOneDimension() As String
            Get
                Return ResourceManager.GetString("ThisChartRequiresAtLeastOneDimension", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This device not configured to use Google Calendar service.
        '''</summary>
        Public Shared ReadOnly Property ThisDeviceNotConfiguredToUseGoogleCalendarService() As String
            Get
                Return ResourceManager.GetString("ThisDeviceNotConfiguredToUseGoogleCalendarService", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This file type cannot be edited with Sydadex ETL.
        '''</summary>
        Public Shared ReadOnly Property ThisFileTypeCannotBeEditedWithSydadexEtl() As String
            Get
                Return ResourceManager.GetString("ThisFileTypeCannotBeEditedWithSydadexEtl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This filter applies all sheets.
        '''</summary>
        Public Shared ReadOnly Property ThisFilterAppliesAllSheets() As String
            Get
                Return ResourceManager.GetString("ThisFilterAppliesAllSheets", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This filter applies only this sheet: {0}.
        '''</summary>
        Public Shared ReadOnly Property ThisFilterAppliesOnlyThisSheetColonParameter() As String
            Get
                Return ResourceManager.GetString("ThisFilterAppliesOnlyThisSheetColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This filter applies to the following sheets: {0}.
        '''</summary>
        Public Shared ReadOnly Property ThisFilterAppliesToTheFollowingSheetsColonParameter() As String
            Get
                Return ResourceManager.GetString("ThisFilterAppliesToTheFollowingSheetsColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This filter does not apply any sheet.
        '''</summary>
        Public Shared ReadOnly Property ThisFilterDoesNotApplyAnySheet() As String
            Get
                Return ResourceManager.GetString("ThisFilterDoesNotApplyAnySheet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This information is shared.
        '''</summary>
        Public Shared ReadOnly Property ThisInformationIsShared() As String
            Get
                Return ResourceManager.GetString("ThisInformationIsShared", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This item is not translated into {0}..
        '''</summary>
        Public Shared ReadOnly Property ThisItemIsNotTranslatedIntoParameter() As String
            Get
                Return ResourceManager.GetString("ThisItemIsNotTranslatedIntoParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This job has no action defined..
        '''</summary>
        Public Shared ReadOnly Property ThisJobHasNoActionDefined() As String
            Get
                Return ResourceManager.GetString("ThisJobHasNoActionDefined", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This Join has not been verified.
        '''</summary>
        Public Shared ReadOnly Property ThisJoinHasNotBeenVerified() As String
            Get
                Return ResourceManager.GetString("ThisJoinHasNotBeenVerified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This join has referential integrity in database.
        '''</summary>
        Public Shared ReadOnly Property ThisJoinHasReferentialIntegrityInDatabase() As String
            Get
                Return ResourceManager.GetString("ThisJoinHasReferentialIntegrityInDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This join has referential integrity in the database, its correction is assured. .
        '''</summary>
        Public Shared ReadOnly Property ThisJoinHasReferentialIntegrityInTheDatabaseItsCorrectionIsAssured() As String
            Get
                Return ResourceManager.GetString("ThisJoinHasReferentialIntegrityInTheDatabaseItsCorrectionIsAssured", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This Join is marked to not check.
        '''</summary>
        Public Shared ReadOnly Property ThisJoinIsMarkedToNotCheck() As String
            Get
                Return ResourceManager.GetString("ThisJoinIsMarkedToNotCheck", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This Join must not be verified (check for special cases).
        '''</summary>
        Public Shared ReadOnly Property ThisJoinMustNotBeVerified() As String
            Get
                Return ResourceManager.GetString("ThisJoinMustNotBeVerified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This kind of binding is used to display websites. This functionality is discontinued..
        '''</summary>
        Public Shared ReadOnly Property ThisKindOfBindingIsUsedToDisplayWebsitesThisFunctionalityIsDiscontinued() As String
            Get
                Return ResourceManager.GetString("ThisKindOfBindingIsUsedToDisplayWebsitesThisFunctionalityIsDiscontinued", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This kind of binding is used to serve the catalogs and reports of Sydadex Analysis..
        '''</summary>
        Public Shared ReadOnly Property ThisKindOfBindingIsUsedToServeCatalogsAndReportsOfBellaLin() As String
            Get
                Return ResourceManager.GetString("ThisKindOfBindingIsUsedToServeCatalogsAndReportsOfBellaLin", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This kind of binding is used to serve Sydadex catalogs and reports for a Sydadex Web Site.
        '''</summary>
        Public Shared ReadOnly Property ThisKindOfBindingIsUsedToServeSydadexCatalogsAndReportsForASydadexWebSite() As String
            Get
                Return ResourceManager.GetString("ThisKindOfBindingIsUsedToServeSydadexCatalogsAndReportsForASydadexWebSite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This kind of binding is used to serve a Json Api.
        '''</summary>
        Public Shared ReadOnly Property ThisKindOfBindingIsUsedToServeJsonApi() As String
            Get
                Return ResourceManager.GetString("ThisKindOfBindingIsUsedToServeJsonApi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This log has not been saved.
        '''</summary>
        Public Shared ReadOnly Property ThisLogHasNotBeenSaved() As String
            Get
                Return ResourceManager.GetString("ThisLogHasNotBeenSaved", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This map at most accepts two dimensions. .
        '''</summary>
        Public Shared ReadOnly Property ThisMapAtMostAcceptsTwoDimensions() As String
            Get
                Return ResourceManager.GetString("ThisMapAtMostAcceptsTwoDimensions", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This panel cannot be exported in cards mode.
        '''</summary>
        Public Shared ReadOnly Property ThisPanelCannotBeExportedInCardsMode() As String
            Get
                Return ResourceManager.GetString("ThisPanelCannotBeExportedInCardsMode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This project does not have main procedure..
        '''</summary>
        Public Shared ReadOnly Property ThisProjectDoesNotHaveMainProcedure() As String
            Get
                Return ResourceManager.GetString("ThisProjectDoesNotHaveMainProcedure", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This project have several main procedure..
        '''</summary>
        Public Shared ReadOnly Property ThisProjectHaveSeveralMainProcedure() As String
            Get
                Return ResourceManager.GetString("ThisProjectHaveSeveralMainProcedure", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This record belongs another database.
        '''&lt;p&gt;It is not possible to modify.&lt;/p&gt;.
        '''</summary>
        Public Shared ReadOnly Property ThisRecordBelongsAnotherDatabase() As String
            Get
                Return ResourceManager.GetString("ThisRecordBelongsAnotherDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This report does not has catalog. Specify the catalog in order to use the report.
        '''</summary>
        Public Shared ReadOnly Property ThisReportDoesNotHasCatalogSpecifyTheCatalogInOrderToUseTheReport() As String
            Get
                Return ResourceManager.GetString("ThisReportDoesNotHasCatalogSpecifyTheCatalogInOrderToUseTheReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This statistics window can help you detect candidate fields to form primary key or unique restriction..
        '''</summary>
        Public Shared ReadOnly Property ThisStatisticsWindowCanHelpYouDetectCandidateFieldsToFormPrimaryKeyOrUniqueRestriction() As String
            Get
                Return ResourceManager.GetString("ThisStatisticsWindowCanHelpYouDetectCandidateFieldsToFormPrimaryKeyOrUniqueRestriction", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This type not inherit from database type.
        '''</summary>
        Public Shared ReadOnly Property ThisTypeNotInheritDatabase() As String
            Get
                Return ResourceManager.GetString("ThisTypeNotInheritDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This version is too old. Consult with your system administrator to install a newer version of Sydadex..
        '''</summary>
        Public Shared ReadOnly Property ThisVersionIsTooOldConsultWithYourSystemAdministratorToInstallANewerVersionOfSydadex() As String
            Get
                Return ResourceManager.GetString("ThisVersionIsTooOldConsultWithYourSystemAdministratorToInstallANewerVersionOfSydadex", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This version of Sydadex Analysis is too old to connect to this server.
        '''</summary>
        Public Shared ReadOnly Property ThisVersionOfBellaLinIsTooOldToConnectToThisServer() As String
            Get
                Return ResourceManager.GetString("ThisVersionOfBellaLinIsTooOldToConnectToThisServer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This version will expire on {0}. You should update the product to avoid service interruption..
        '''</summary>
        Public Shared ReadOnly Property ThisVersionWillExpireOnParameterYouShouldUpdateTheProductToAvoidServiceInterruption() As String
            Get
                Return ResourceManager.GetString("ThisVersionWillExpireOnParameterYouShouldUpdateTheProductToAvoidServiceInterruption", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This view cannot be represented because indicator returns non-numerical data....
        '''</summary>
        Public Shared ReadOnly Property ThisViewCannotBeRepresentedBecauseIndicatorReturnsNonNumericalData() As String
            Get
                Return ResourceManager.GetString("ThisViewCannotBeRepresentedBecauseIndicatorReturnsNonNumericalData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tiff Image.
        '''</summary>
        Public Shared ReadOnly Property TIFFImage() As String
            Get
                Return ResourceManager.GetString("TIFFImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Time.
        '''</summary>
        Public Shared ReadOnly Property Time() As String
            Get
                Return ResourceManager.GetString("Time", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Time elapsed: .
        '''</summary>
        Public Shared ReadOnly Property TimeElapsedColon() As String
            Get
                Return ResourceManager.GetString("TimeElapsedColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Timeline.
        '''</summary>
        Public Shared ReadOnly Property Timeline() As String
            Get
                Return ResourceManager.GetString("Timeline", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Timetable.
        '''</summary>
        Public Shared ReadOnly Property TimeTable() As String
            Get
                Return ResourceManager.GetString("TimeTable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Provide in the catalog the sentences that will be used to filter the period of time. Name the fields mentioned year (Y), semester (s), month (m), week (W), day of year (y), day of month (d), day of week (D) and corresponding time codes: Y&lt;year&gt;, S&lt;semester&gt;, M&lt;month&gt;, W&lt;week&gt;, y&lt;day of year&gt;, d&lt;day of year&gt;, D&lt;day of week&gt;..
        '''</summary>
        Public Shared ReadOnly Property TimeTableFieldsOrderUsageInformation() As String
            Get
                Return ResourceManager.GetString("TimeTableFieldsOrderUsageInformation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Indicate the catalog that will provide the values responsible for filtering by time and specify a parent catalog from which the dimension will obtain the values. .
        '''</summary>
        Public Shared ReadOnly Property TimeTableUsageInformation() As String
            Get
                Return ResourceManager.GetString("TimeTableUsageInformation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to ---EXECUTION---.
        '''</summary>
        Public Shared ReadOnly Property TitleBetweenHyphensExecutionUpperCase() As String
            Get
                Return ResourceManager.GetString("TitleBetweenHyphensExecutionUpperCase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Title:.
        '''</summary>
        Public Shared ReadOnly Property TitleColon() As String
            Get
                Return ResourceManager.GetString("TitleColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Temporal Files.
        '''</summary>
        Public Shared ReadOnly Property TmpFiles() As String
            Get
                Return ResourceManager.GetString("TmpFiles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to To document Catalog must establish the location of documentation Files from catalog properties..
        '''</summary>
        Public Shared ReadOnly Property ToDocumentCatalogMustEstablishTheLocationOfDocumentationFilesFromCatalogProperties() As String
            Get
                Return ResourceManager.GetString("ToDocumentCatalogMustEstablishTheLocationOfDocumentationFilesFromCatalogProperties", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to To install the evaluation version you need a license number in the format XXX-XXX-XXX..
        '''</summary>
        Public Shared ReadOnly Property ToInstallTheEvaluationVersionYouNeedALicenseNumberWithThisFormatColonXXX() As String
            Get
                Return ResourceManager.GetString("ToInstallTheEvaluationVersionYouNeedALicenseNumberWithThisFormatColonXXX", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Token:.
        '''</summary>
        Public Shared ReadOnly Property TokenColon() As String
            Get
                Return ResourceManager.GetString("TokenColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Token Date:.
        '''</summary>
        Public Shared ReadOnly Property TokenDateColon() As String
            Get
                Return ResourceManager.GetString("TokenDateColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Toolbox.
        '''</summary>
        Public Shared ReadOnly Property ToolBox() As String
            Get
                Return ResourceManager.GetString("ToolBox", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Top:.
        '''</summary>
        Public Shared ReadOnly Property TopColon() As String
            Get
                Return ResourceManager.GetString("TopColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TotalReadings: {0}.
        '''</summary>
        Public Shared ReadOnly Property TotalReadingsColonParameter() As String
            Get
                Return ResourceManager.GetString("TotalReadingsColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TotalReadings (fast): {0}.
        '''</summary>
        Public Shared ReadOnly Property TotalReadingsFastBetweenParenthesesColonParameter() As String
            Get
                Return ResourceManager.GetString("TotalReadingsFastBetweenParenthesesColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to TotalReadings (reread): {0}.
        '''</summary>
        Public Shared ReadOnly Property TotalReadingsRereadBetweenParenthesesColonParameter() As String
            Get
                Return ResourceManager.GetString("TotalReadingsRereadBetweenParenthesesColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Translate.
        '''</summary>
        Public Shared ReadOnly Property Translate() As String
            Get
                Return ResourceManager.GetString("Translate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Translate All.
        '''</summary>
        Public Shared ReadOnly Property TranslateAll() As String
            Get
                Return ResourceManager.GetString("TranslateAll", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This text has been translated using Google Translate.
        '''</summary>
        Public Shared ReadOnly Property TranslatedByGoogle() As String
            Get
                Return ResourceManager.GetString("TranslatedByGoogle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Translation.
        '''</summary>
        Public Shared ReadOnly Property Translation() As String
            Get
                Return ResourceManager.GetString("Translation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Translation:.
        '''</summary>
        Public Shared ReadOnly Property TranslationColon() As String
            Get
                Return ResourceManager.GetString("TranslationColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Truncate Table And Dependencies.
        '''</summary>
        Public Shared ReadOnly Property TruncateTableAndDependencies() As String
            Get
                Return ResourceManager.GetString("TruncateTableAndDependencies", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Trxer: Create test report (trx file) for specified solution and TRX2HTML transformation: .
        '''</summary>
        Public Shared ReadOnly Property TrxerColonCreateParameter() As String
            Get
                Return ResourceManager.GetString("TrxerColonCreateParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Try translate item (on saving):.
        '''</summary>
        Public Shared ReadOnly Property TryTranslateItemOnSavingColon() As String
            Get
                Return ResourceManager.GetString("TryTranslateItemOnSavingColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Turkey.
        '''</summary>
        Public Shared ReadOnly Property Turkey() As String
            Get
                Return ResourceManager.GetString("Turkey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Type.
        '''</summary>
        Public Shared ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Type:.
        '''</summary>
        Public Shared ReadOnly Property TypeColon() As String
            Get
                Return ResourceManager.GetString("TypeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unauthorized access (parameter).
        '''</summary>
        Public Shared ReadOnly Property UnauthorizedAccessParameter() As String
            Get
                Return ResourceManager.GetString("UnauthorizedAccessParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Undefined catalog in query..
        '''</summary>
        Public Shared ReadOnly Property UndefinedCatalogInQueryExceptionMessage() As String
            Get
                Return ResourceManager.GetString("UndefinedCatalogInQueryExceptionMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Undefined chart type.
        '''</summary>
        Public Shared ReadOnly Property UndefinedChartType() As String
            Get
                Return ResourceManager.GetString("UndefinedChartType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Undefined variable in dictionary: key: {0}.
        '''</summary>
        Public Shared ReadOnly Property UndefinedVariableInDictionaryKeyColonParameterBetweenParentheses() As String
            Get
                Return ResourceManager.GetString("UndefinedVariableInDictionaryKeyColonParameterBetweenParentheses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unexpected error.
        '''</summary>
        Public Shared ReadOnly Property UnexpectedError() As String
            Get
                Return ResourceManager.GetString("UnexpectedError", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unexpected error occurred while executing query..
        '''</summary>
        Public Shared ReadOnly Property UnexpectedErrorOccurredWhileExecutingQuery() As String
            Get
                Return ResourceManager.GetString("UnexpectedErrorOccurredWhileExecutingQuery", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unexpected error. The catalog of the query has not been located.
        '''</summary>
        Public Shared ReadOnly Property UnexpectedErrorTheCatalogOfTheQueryHasNotBeenLocated() As String
            Get
                Return ResourceManager.GetString("UnexpectedErrorTheCatalogOfTheQueryHasNotBeenLocated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unexpected problem generating the page.
        '''</summary>
        Public Shared ReadOnly Property UnexpectedProblemGeneratingThePageParameter() As String
            Get
                Return ResourceManager.GetString("UnexpectedProblemGeneratingThePageParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unexpected situation: .
        '''</summary>
        Public Shared ReadOnly Property UnexpectedSituation() As String
            Get
                Return ResourceManager.GetString("UnexpectedSituation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to United Kingdom.
        '''</summary>
        Public Shared ReadOnly Property UnitedKingdom() As String
            Get
                Return ResourceManager.GetString("UnitedKingdom", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to United States.
        '''</summary>
        Public Shared ReadOnly Property UnitedStates() As String
            Get
                Return ResourceManager.GetString("UnitedStates", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unknown action exists: .
        '''</summary>
        Public Shared ReadOnly Property UnknownActionExists() As String
            Get
                Return ResourceManager.GetString("UnknownActionExists", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unknown parentheses release: {0}.
        '''</summary>
        Public Shared ReadOnly Property UnknownParenthesesReleaseParameter() As String
            Get
                Return ResourceManager.GetString("UnknownParenthesesReleaseParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to This unneeded call. The service is not available. &lt;p&gt;Check conection. &lt;p&gt;The connection is unstable.
        '''</summary>
        Public Shared ReadOnly Property UnneededCallExceptionMessage() As String
            Get
                Return ResourceManager.GetString("UnneededCallExceptionMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unrecognized action or job.
        '''</summary>
        Public Shared ReadOnly Property UnrecognizedActionOrJob() As String
            Get
                Return ResourceManager.GetString("UnrecognizedActionOrJob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unrecognized transformation type.
        '''</summary>
        Public Shared ReadOnly Property UnrecognizedTransformationType() As String
            Get
                Return ResourceManager.GetString("UnrecognizedTransformationType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The product is not registered.
        '''</summary>
        Public Shared ReadOnly Property UnregisteredProduct() As String
            Get
                Return ResourceManager.GetString("UnregisteredProduct", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Unsupported data type: {0}.
        '''</summary>
        Public Shared ReadOnly Property UnsupportedDataTypeColonParameter() As String
            Get
                Return ResourceManager.GetString("UnsupportedDataTypeColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Up.
        '''</summary>
        Public Shared ReadOnly Property Up() As String
            Get
                Return ResourceManager.GetString("Up", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update.
        '''</summary>
        Public Shared ReadOnly Property Update() As String
            Get
                Return ResourceManager.GetString("Update", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update all.
        '''</summary>
        Public Shared ReadOnly Property UpdateAll() As String
            Get
                Return ResourceManager.GetString("UpdateAll", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The update has already been downloaded. Close and reopen (parameter) to apply the changes. .
        '''</summary>
        Public Shared ReadOnly Property UpdateAlreadyDownloadedCloseAndReopenParameterToApplyChanges() As String
            Get
                Return ResourceManager.GetString("UpdateAlreadyDownloadedCloseAndReopenParameterToApplyChanges", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Updaate Automatically.
        '''</summary>
        Public Shared ReadOnly Property UpdateAutomatically() As String
            Get
                Return ResourceManager.GetString("UpdateAutomatically", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update date:.
        '''</summary>
        Public Shared ReadOnly Property UpdateDateColon() As String
            Get
                Return ResourceManager.GetString("UpdateDateColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update List.
        '''</summary>
        Public Shared ReadOnly Property UpdateList() As String
            Get
                Return ResourceManager.GetString("UpdateList", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update List of Values.
        '''</summary>
        Public Shared ReadOnly Property UpdateListOfValues() As String
            Get
                Return ResourceManager.GetString("UpdateListOfValues", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update Query.
        '''</summary>
        Public Shared ReadOnly Property UpdateQuery() As String
            Get
                Return ResourceManager.GetString("UpdateQuery", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update Report.
        '''</summary>
        Public Shared ReadOnly Property UpdateReport() As String
            Get
                Return ResourceManager.GetString("UpdateReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update rule: {0}.
        '''</summary>
        Public Shared ReadOnly Property UpdateRuleColonParameter() As String
            Get
                Return ResourceManager.GetString("UpdateRuleColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Updates.
        '''</summary>
        Public Shared ReadOnly Property Updates() As String
            Get
                Return ResourceManager.GetString("Updates", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update structure from database.
        '''</summary>
        Public Shared ReadOnly Property UpdateStructureFromDatabase() As String
            Get
                Return ResourceManager.GetString("UpdateStructureFromDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Update tables.
        '''</summary>
        Public Shared ReadOnly Property UpdateTables() As String
            Get
                Return ResourceManager.GetString("UpdateTables", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Updating....
        '''</summary>
        Public Shared ReadOnly Property UpdatingElipsis() As String
            Get
                Return ResourceManager.GetString("UpdatingElipsis", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to The upload is completed.
        '''</summary>
        Public Shared ReadOnly Property UploadCompleted() As String
            Get
                Return ResourceManager.GetString("UploadCompleted", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Upload of parameter files starts..
        '''</summary>
        Public Shared ReadOnly Property UploadOfParameterFilesStarts() As String
            Get
                Return ResourceManager.GetString("UploadOfParameterFilesStarts", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Upload to (parameter) in the path (parameter betwenen parantheses) starts (parameter) kb.
        '''</summary>
        Public Shared ReadOnly Property UploadToParameterInThePathParameterBetweenParenthesesStartsParenthesesParameterKb() As String
            Get
                Return ResourceManager.GetString("UploadToParameterInThePathParameterBetweenParenthesesStartsParenthesesParameterKb", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Upload to (parameter) of (parameter betwenen parantheses) starts (): (parameter) kb..
        '''</summary>
        Public Shared ReadOnly Property UploadToParameterOfParameterBetweenParenthesesStartsParenthesesParameterKb() As String
            Get
                Return ResourceManager.GetString("UploadToParameterOfParameterBetweenParenthesesStartsParenthesesParameterKb", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Url address:.
        '''</summary>
        Public Shared ReadOnly Property UrlAddressColon() As String
            Get
                Return ResourceManager.GetString("UrlAddressColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Url:.
        '''</summary>
        Public Shared ReadOnly Property UrlColon() As String
            Get
                Return ResourceManager.GetString("UrlColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to URL with incorrect format ({0}).
        '''</summary>
        Public Shared ReadOnly Property UrlIncorrectFormatParameterBetweenQuotes() As String
            Get
                Return ResourceManager.GetString("UrlIncorrectFormatParameterBetweenQuotes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to URL not recognized as aws s3 valid address. "AmazonS3Uri" returns:{0}.
        '''</summary>
        Public Shared ReadOnly Property UrlNotRecognizedAsAwsS3ValidAddressParameterBetweenParentheses() As String
            Get
                Return ResourceManager.GetString("UrlNotRecognizedAsAwsS3ValidAddressParameterBetweenParentheses", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Url of the page:.
        '''</summary>
        Public Shared ReadOnly Property UrlPathOfThePageColon() As String
            Get
                Return ResourceManager.GetString("UrlPathOfThePageColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Uruguay.
        '''</summary>
        Public Shared ReadOnly Property Uruguay() As String
            Get
                Return ResourceManager.GetString("Uruguay", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to UseHttpsRedirection.
        '''</summary>
        Public Shared ReadOnly Property UseHttpsRedirection() As String
            Get
                Return ResourceManager.GetString("UseHttpsRedirection", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User:.
        '''</summary>
        Public Shared ReadOnly Property UserColon() As String
            Get
                Return ResourceManager.GetString("UserColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User data.
        '''</summary>
        Public Shared ReadOnly Property UserData() As String
            Get
                Return ResourceManager.GetString("UserData", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User documentation:.
        '''</summary>
        Public Shared ReadOnly Property UserDocumentationColon() As String
            Get
                Return ResourceManager.GetString("UserDocumentationColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User items.
        '''</summary>
        Public Shared ReadOnly Property UserItems() As String
            Get
                Return ResourceManager.GetString("UserItems", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Username:.
        '''</summary>
        Public Shared ReadOnly Property UsernameColon() As String
            Get
                Return ResourceManager.GetString("UsernameColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User or group.
        '''</summary>
        Public Shared ReadOnly Property UserOrGroup() As String
            Get
                Return ResourceManager.GetString("UserOrGroup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User or group:.
        '''</summary>
        Public Shared ReadOnly Property UserOrGroupColon() As String
            Get
                Return ResourceManager.GetString("UserOrGroupColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to User: {0}.
        '''</summary>
        Public Shared ReadOnly Property UserParameter() As String
            Get
                Return ResourceManager.GetString("UserParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Users and groups.
        '''</summary>
        Public Shared ReadOnly Property UsersAndGroups() As String
            Get
                Return ResourceManager.GetString("UsersAndGroups", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
