Namespace Language
Partial Public Class Literals

    Public Shared ReadOnly Property TheColorThemeLibraryWasNotFoundColon() As String
        Get
            Return ResourceManager.GetString("TheColorThemeLibraryWasNotFoundColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheColumnNameCannotBeginWithArroba() As String
        Get
            Return ResourceManager.GetString("TheColumnNameCannotBeginWithArroba", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheComponentParameterBetweenQuotesNotHaveTheCorrectStructure() As String
        Get
            Return ResourceManager.GetString("TheComponentParameterBetweenQuotesNotHaveTheCorrectStructure", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCompressedFileParameterBetweenQuotesContainsMoreThanOneFile() As String
        Get
            Return ResourceManager.GetString("TheCompressedFileParameterBetweenQuotesContainsMoreThanOneFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheConnectionIsNotDefined() As String
        Get
            Return ResourceManager.GetString("TheConnectionIsNotDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheConnectionParameterBetweenQuotesToAccessTheDatabaseDoesNotExistsAskWantCreateItNow() As String
        Get
            Return ResourceManager.GetString("TheConnectionParameterBetweenQuotesToAccessTheDatabaseDoesNotExistsAskWantCreateItNow", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheConnectionToSydadexServerHasBeenEstablishedSuccessfully() As String
        Get
            Return ResourceManager.GetString("TheConnectionToSydadexServerHasBeenEstablishedSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheConnectionToTheLogDatabaseHasNotBeenConfigured() As String
        Get
            Return ResourceManager.GetString("TheConnectionToTheLogDatabaseHasNotBeenConfigured", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheConnectionToTheServerHasFailed() As String
        Get
            Return ResourceManager.GetString("TheConnectionToTheServerHasFailed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheContentSeedHasNotBeenCreated() As String
        Get
            Return ResourceManager.GetString("TheContentSeedHasNotBeenCreated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCredentialsAreCorrectTheUserAssociatedToThisAccountIsColonParameter() As String
        Get
            Return ResourceManager.GetString("TheCredentialsAreCorrectTheUserAssociatedToThisAccountIsColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCredentialsAreNotCorrectColonParameter() As String
        Get
            Return ResourceManager.GetString("TheCredentialsAreNotCorrectColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheQuanoRexKeyDoesNotExistsInWindowsRegistry() As String
        Get
            Return ResourceManager.GetString("TheQuanoRexKeyDoesNotExistsInWindowsRegistry", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheQuanoRexRegistryKeyExists() As String
        Get
            Return ResourceManager.GetString("TheQuanoRexRegistryKeyExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCubeElementLowerCase() As String
        Get
            Return ResourceManager.GetString("TheCubeElementLowerCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCubeHasBeenGeneratedCorrectly() As String
        Get
            Return ResourceManager.GetString("TheCubeHasBeenGeneratedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCurrentDiagramIsAlreadyUsingTheTableParameterBetweenQuotesAskWantChooseNewAliasForTableParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("TheCurrentDiagramIsAlreadyUsingTheTableParameterBetweenQuotesAskWantChooseNewAliasForTa" &
                    "bleParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCurrentFieldsDoNotMatchThoseInTheDatabaseAskWantReloadThem() As String
        Get
            Return ResourceManager.GetString("TheCurrentFieldsDoNotMatchThoseInTheDatabaseAskWantReloadThem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCustomerMustHaveACode() As String
        Get
            Return ResourceManager.GetString("TheCustomerMustHaveACode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDatabaseHasBeenDeletedSuccessfully() As String
        Get
            Return ResourceManager.GetString("TheDatabaseHasBeenDeletedSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDatabaseParameterIsGoingToBeDeletedWithAllItsContentAskAreSureWantContinue() As String
        Get
            Return ResourceManager.GetString("TheDatabaseParameterIsGoingToBeDeletedWithAllItsContentAskAreSureWantContinue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDatabaseWasCreatedAndConnectionHasBeenEstablishedCorrectly() As String
        Get
            Return ResourceManager.GetString("TheDatabaseWasCreatedAndConnectionHasBeenEstablishedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDatabaseWillThenBeUpdated() As String
        Get
            Return ResourceManager.GetString("TheDatabaseWillThenBeUpdated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDataOfTheDimensionParameterAreNotDates() As String
        Get
            Return ResourceManager.GetString("TheDataOfTheDimensionParameterAreNotDates", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDatePickerCanOnlyBeRepresentedWithADateDimensionAndAnIndicator() As String
        Get
            Return ResourceManager.GetString("TheDatePickerCanOnlyBeRepresentedWithADateDimensionAndAnIndicator", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDefaultValueIsBadlyDefined() As String
        Get
            Return ResourceManager.GetString("TheDefaultValueIsBadlyDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDefinitionContainsSyntaxError() As String
        Get
            Return ResourceManager.GetString("TheDefinitionContainsSyntaxError", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDefinitionOfTheBusinessItemParameterBetweenQuotesContainsErrors() As String
        Get
            Return ResourceManager.GetString("TheDefinitionOfTheBusinessItemParameterBetweenQuotesContainsErrors", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDestinationFileOutputMustBeDefined() As String
        Get
            Return ResourceManager.GetString("TheDestinationFileOutputMustBeDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDirectoryDoesNotExistsParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("TheDirectoryDoesNotExistsParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDocumentationUrlDoesNotHaveValidFormat() As String
        Get
            Return ResourceManager.GetString("TheDocumentationUrlDoesNotHaveValidFormat", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheEnvironmentFileDoesNotExists() As String
        Get
            Return ResourceManager.GetString("TheEnvironmentFileDoesNotExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheEulaParenthesesEndUserLicenseAgreementFileDoesNotExistsOrHasNotBeenDefined() As String
        Get
            Return ResourceManager.GetString("TheEulaParenthesesEndUserLicenseAgreementFileDoesNotExistsOrHasNotBeenDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheExpressionIsNotAFilter() As String
        Get
            Return ResourceManager.GetString("TheExpressionIsNotAFilter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheExpressionIsNotCorrect() As String
        Get
            Return ResourceManager.GetString("TheExpressionIsNotCorrect", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheExpressionMustBeAFilter() As String
        Get
            Return ResourceManager.GetString("TheExpressionMustBeAFilter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheExpressionMustBeAQuery() As String
        Get
            Return ResourceManager.GetString("TheExpressionMustBeAQuery", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheExpressionMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheExpressionMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFieldParameterDoesNotExistInTheDatabase() As String
        Get
            Return ResourceManager.GetString("TheFieldParameterDoesNotExistInTheDatabase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFieldUsedByTheBusinessItemParameterBetweenQuotesIsNotImported() As String
        Get
            Return ResourceManager.GetString("TheFieldUsedByTheBusinessItemParameterBetweenQuotesIsNotImported", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFieldWithTheMapIdHasNotBeenConfigured() As String
        Get
            Return ResourceManager.GetString("TheFieldWithTheMapIdHasNotBeenConfigured", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileAlreadyExistsColon() As String
        Get
            Return ResourceManager.GetString("TheFileAlreadyExistsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileContainsErrorsAndNotPossibleToSave() As String
        Get
            Return ResourceManager.GetString("TheFileContainsErrorsAndNotPossibleToSave", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileDoesNotExists() As String
        Get
            Return ResourceManager.GetString("TheFileDoesNotExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileDoesNotExistsParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("TheFileDoesNotExistsParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileDoesNotHaveTheExpectedVersion() As String
        Get
            Return ResourceManager.GetString("TheFileDoesNotHaveTheExpectedVersion", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileHasNotBeenModifiedCorrectly() As String
        Get
            Return ResourceManager.GetString("TheFileHasNotBeenModifiedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileHasNotBeenSignedColon() As String
        Get
            Return ResourceManager.GetString("TheFileHasNotBeenSignedColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileHasNotCreatedColon() As String
        Get
            Return ResourceManager.GetString("TheFileHasNotCreatedColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileIsAlreadySignedColon() As String
        Get
            Return ResourceManager.GetString("TheFileIsAlreadySignedColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileIsNotAsExpected() As String
        Get
            Return ResourceManager.GetString("TheFileIsNotAsExpected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileMustBeInsideParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("TheFileMustBeInsideParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileMustHaveZipExtension() As String
        Get
            Return ResourceManager.GetString("TheFileMustHaveZipExtension", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileNameAlreadyMatchesTheDefaultName() As String
        Get
            Return ResourceManager.GetString("TheFileNameAlreadyMatchesTheDefaultName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileNoLongerExists() As String
        Get
            Return ResourceManager.GetString("TheFileNoLongerExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileNotWithinBaseFolderParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("TheFileNotWithinBaseFolderParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileParameterBetweenQuotesContainsErrorsThatPreventSavingAskCloseWithoutSaving() As String
        Get
            Return ResourceManager.GetString("TheFileParameterBetweenQuotesContainsErrorsThatPreventSavingAskCloseWithoutSaving", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileParameterBetweenQuotesContainsSyntaxErrors() As String
        Get
            Return ResourceManager.GetString("TheFileParameterBetweenQuotesContainsSyntaxErrors", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileParameterBetweenQuotesDoesNotExists() As String
        Get
            Return ResourceManager.GetString("TheFileParameterBetweenQuotesDoesNotExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileParameterBetweenQuotesHasBeenModifiedFromAnotherApplicationAskWantReloadFile() As String
        Get
            Return ResourceManager.GetString("TheFileParameterBetweenQuotesHasBeenModifiedFromAnotherApplicationAskWantReloadFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFileParameterBetweenQuotesIsOpenCloseItBeforeOverwriteIt() As String
        Get
            Return ResourceManager.GetString("TheFileParameterBetweenQuotesIsOpenCloseItBeforeOverwriteIt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFilePropertyMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheFilePropertyMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFolderHasNotBeenCreated() As String
        Get
            Return ResourceManager.GetString("TheFolderHasNotBeenCreated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFolderLowerCase() As String
        Get
            Return ResourceManager.GetString("TheFolderLowerCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFolderParameterBetweenQuotesAlreadyExists() As String
        Get
            Return ResourceManager.GetString("TheFolderParameterBetweenQuotesAlreadyExists", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFolderParameterBetweenQuotesDoesNotExist() As String
        Get
            Return ResourceManager.GetString("TheFolderParameterBetweenQuotesDoesNotExist", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFollowingFilesHaveBeenRestoredColonParameter() As String
        Get
            Return ResourceManager.GetString("TheFollowingFilesHaveBeenRestoredColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFollowingParameterFilesHaveCrossDependenciesColon() As String
        Get
            Return ResourceManager.GetString("TheFollowingParameterFilesHaveCrossDependenciesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFollowingPropertiesWillBeLostAskChangeToParameterLineBreakParameter() As String
        Get
            Return ResourceManager.GetString("TheFollowingPropertiesWillBeLostAskChangeToParameterLineBreakParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFollowingQueriesNeedAKeySinceContainSubQueries() As String
        Get
            Return ResourceManager.GetString("TheFollowingQueriesNeedAKeySinceContainSubQueries", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFollowingTablesAreOutdatedColonParameter() As String
        Get
            Return ResourceManager.GetString("TheFollowingTablesAreOutdatedColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheFunnelChartOnlySupportsOneDimensionAsMaximum() As String
        Get
            Return ResourceManager.GetString("TheFunnelChartOnlySupportsOneDimensionAsMaximum", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGaugeCanOnlyBeRepresentedWhenThereIsOnlyOneValue() As String
        Get
            Return ResourceManager.GetString("TheGaugeCanOnlyBeRepresentedWhenThereIsOnlyOneValue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGenerationOfTheStaticWebHasFinished() As String
        Get
            Return ResourceManager.GetString("TheGenerationOfTheStaticWebHasFinished", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGeographicSqlIsBadDefined() As String
        Get
            Return ResourceManager.GetString("TheGeographicSqlIsBadDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGitCredentialsHaveNotBeenSpecified() As String
        Get
            Return ResourceManager.GetString("TheGitCredentialsHaveNotBeenSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGitDirectoryHasNotBeenSpecified() As String
        Get
            Return ResourceManager.GetString("TheGitDirectoryHasNotBeenSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheGitHubTokenMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheGitHubTokenMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheHostHasNoAValidFormatTheSpacesAndCharactersColonBarAreNotAllowed() As String
        Get
            Return ResourceManager.GetString("TheHostHasNoAValidFormatTheSpacesAndCharactersColonBarAreNotAllowed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheIdFieldToLinkParameterWithMapHasNotBeenSpecifiedInTheCatalog() As String
        Get
            Return ResourceManager.GetString("TheIdFieldToLinkParameterWithMapHasNotBeenSpecifiedInTheCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheInformationIsSavedIn() As String
        Get
            Return ResourceManager.GetString("TheInformationIsSavedIn", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheInvoiceDateMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheInvoiceDateMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheInvoiceMustHaveACode() As String
        Get
            Return ResourceManager.GetString("TheInvoiceMustHaveACode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheItemIdMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheItemIdMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheItemTypeIsVisualAidToInformNatureOfDimensionOrIndicatorItDoesNotAffectGeneratedQueriesOrDataType() As String
        Get
            Return ResourceManager.GetString("TheItemTypeIsVisualAidToInformNatureOfDimensionOrIndicatorItDoesNotAffectGeneratedQueri" &
                    "esOrDataType", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheJobMustBeNamed() As String
        Get
            Return ResourceManager.GetString("TheJobMustBeNamed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheJsonDoesNotContainsASingleTable() As String
        Get
            Return ResourceManager.GetString("TheJsonDoesNotContainsASingleTable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLatitudeFieldHasForParameterHasNotBeenSpecifiedInTheCatalog() As String
        Get
            Return ResourceManager.GetString("TheLatitudeFieldHasForParameterHasNotBeenSpecifiedInTheCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLengthFieldForPArameterHasNotBeenSpecifiedInTheCatalog() As String
        Get
            Return ResourceManager.GetString("TheLengthFieldForPArameterHasNotBeenSpecifiedInTheCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLibraryHasNotBeenObfuscatedColon() As String
        Get
            Return ResourceManager.GetString("TheLibraryHasNotBeenObfuscatedColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheListPropertyIsNotEnumerableType() As String
        Get
            Return ResourceManager.GetString("TheListPropertyIsNotEnumerableType", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLoadedReportNotUseSameCatalogAsCurrentReportAskWantContinueLoading() As String
        Get
            Return ResourceManager.GetString("TheLoadedReportNotUseSameCatalogAsCurrentReportAskWantContinueLoading", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLocationToWhichTheLinkPointsMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheLocationToWhichTheLinkPointsMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLogDatabaseDoesNotHaveTheExpectedStructure() As String
        Get
            Return ResourceManager.GetString("TheLogDatabaseDoesNotHaveTheExpectedStructure", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLogDatabaseIsAccessibleAndHasTheCorrectStructure() As String
        Get
            Return ResourceManager.GetString("TheLogDatabaseIsAccessibleAndHasTheCorrectStructure", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLookForUpdatesStarts() As String
        Get
            Return ResourceManager.GetString("TheLookForUpdatesStarts", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheManofacturerOfTheMsiCompanyBetweenParenthesesHasNotBeenInformed() As String
        Get
            Return ResourceManager.GetString("TheManofacturerOfTheMsiCompanyBetweenParenthesesHasNotBeenInformed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheMapPathForTheDimensionParameterHasNotBeenSpecifiedInTheCatalog() As String
        Get
            Return ResourceManager.GetString("TheMapPathForTheDimensionParameterHasNotBeenSpecifiedInTheCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheMsiFileHasNotBeenGenerated() As String
        Get
            Return ResourceManager.GetString("TheMsiFileHasNotBeenGenerated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNameOfTheDeleteDateColumnIsNotValid() As String
        Get
            Return ResourceManager.GetString("TheNameOfTheDeleteDateColumnIsNotValid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNameOfTheInsertDateColumnIsNotValid() As String
        Get
            Return ResourceManager.GetString("TheNameOfTheInsertDateColumnIsNotValid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNameOfTheUpdateDateColumnIsNotValid() As String
        Get
            Return ResourceManager.GetString("TheNameOfTheUpdateDateColumnIsNotValid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNamesOfTheFieldsOfThisTableHaveBeenCopiedIntoTheClipboard() As String
        Get
            Return ResourceManager.GetString("TheNamesOfTheFieldsOfThisTableHaveBeenCopiedIntoTheClipboard", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNamesOfTheTablesOfThisDatabaseHaveBeenCopiedIntoTheClipboard() As String
        Get
            Return ResourceManager.GetString("TheNamesOfTheTablesOfThisDatabaseHaveBeenCopiedIntoTheClipboard", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNamesOfTheTablesOfThisSchemeHaveBeenCopiedIntoTheClipboard() As String
        Get
            Return ResourceManager.GetString("TheNamesOfTheTablesOfThisSchemeHaveBeenCopiedIntoTheClipboard", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNugetDotExeLocationHasNotBeenSpecified() As String
        Get
            Return ResourceManager.GetString("TheNugetDotExeLocationHasNotBeenSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheNugetPackageNotHasExpectedContentParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("TheNugetPackageNotHasExpectedContentParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheObjectTypeParameterBetweenQuotesNotValidSource() As String
        Get
            Return ResourceManager.GetString("TheObjectTypeParameterBetweenQuotesNotValidSource", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheOutputPropertyMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheOutputPropertyMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePanelNameCannotBeLeftBlank() As String
        Get
            Return ResourceManager.GetString("ThePanelNameCannotBeLeftBlank", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePanelWillBeOverwrittenAskWantContinue() As String
        Get
            Return ResourceManager.GetString("ThePanelWillBeOverwrittenAskWantContinue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheParameterParameterHasNotBeenDefined() As String
        Get
            Return ResourceManager.GetString("TheParameterParameterHasNotBeenDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheParameterParameterIsCatalogParameterAndCannotDelete() As String
        Get
            Return ResourceManager.GetString("TheParameterParameterIsCatalogParameterAndCannotDelete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheParametersParametersHaveNotBeenDefined() As String
        Get
            Return ResourceManager.GetString("TheParametersParametersHaveNotBeenDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheParentProcedureCannotBeNull() As String
        Get
            Return ResourceManager.GetString("TheParentProcedureCannotBeNull", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheParentTypeIsParameterWithSydadexSqlColonParameter() As String
        Get
            Return ResourceManager.GetString("TheParentTypeIsParameterWithSydadexSqlColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePeriodMustHaveACode() As String
        Get
            Return ResourceManager.GetString("ThePeriodMustHaveACode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePivotTableAsMaximumAllowsTwoDimensions() As String
        Get
            Return ResourceManager.GetString("ThePivotTableAsMaximumAllowsTwoDimensions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePivotTableNeedsAnIndicator() As String
        Get
            Return ResourceManager.GetString("ThePivotTableNeedsAnIndicator", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePivotTableOnlyAllowsOneIndicatorWheItIsShownWithTwoDimensions() As String
        Get
            Return ResourceManager.GetString("ThePivotTableOnlyAllowsOneIndicatorWheItIsShownWithTwoDimensions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheProcedureDoesNotExist() As String
        Get
            Return ResourceManager.GetString("TheProcedureDoesNotExist", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheProcedureParameterBetweenQuotesHasNotBeenFoundCheckNoErrorInFileWhereIsDefined() As String
        Get
            Return ResourceManager.GetString("TheProcedureParameterBetweenQuotesHasNotBeenFoundCheckNoErrorInFileWhereIsDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheProcedureParameterBetweenQuotesNotFoundProbablyHasBeenDeletedOrRenamedUpdateOneLevelAboveElipsis() As String
        Get
            Return ResourceManager.GetString("TheProcedureParameterBetweenQuotesNotFoundProbablyHasBeenDeletedOrRenamedUpdateOneLevelAb" &
                    "oveElipsis", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheProjectHasBeenModifiedByExternalApplicationAtThisTimeIsRecommendedCloseAndReopenProject() As String
        Get
            Return ResourceManager.GetString("TheProjectHasBeenModifiedByExternalApplicationAtThisTimeIsRecommendedCloseAndReopenProjec" &
                    "t", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePropertyParameterBetweenQuotesNotExistsInModelParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("ThePropertyParameterBetweenQuotesNotExistsInModelParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePropertyParameterBetweenQuotesNotExistsInParameterBetweenQuotesParenthesesViewModelColonParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("ThePropertyParameterBetweenQuotesNotExistsInParameterBetweenQuotesParenthesesViewModelCol" &
                    "onParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePropertyParameterIsReadOnly() As String
        Get
            Return ResourceManager.GetString("ThePropertyParameterIsReadOnly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePropertyParameterIsReadOnlyAndCannotBeSetByBinding() As String
        Get
            Return ResourceManager.GetString("ThePropertyParameterIsReadOnlyAndCannotBeSetByBinding", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThePropertyParameterIsReadOnlyAndItsValueCannotBeSetExternally() As String
        Get
            Return ResourceManager.GetString("ThePropertyParameterIsReadOnlyAndItsValueCannotBeSetExternally", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheProviderMustHaveACode() As String
        Get
            Return ResourceManager.GetString("TheProviderMustHaveACode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheQueryIsEmpty() As String
        Get
            Return ResourceManager.GetString("TheQueryIsEmpty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheQueryOfDatainputValuesIsNotCorrectParameter() As String
        Get
            Return ResourceManager.GetString("TheQueryOfDatainputValuesIsNotCorrectParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreColumnsThatUseQueryFieldsThatHaveBeenDeletedAskWantDeleteTheseColumns() As String
        Get
            Return ResourceManager.GetString("ThereAreColumnsThatUseQueryFieldsThatHaveBeenDeletedAskWantDeleteTheseColumns", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreNoFilesInStage() As String
        Get
            Return ResourceManager.GetString("ThereAreNoFilesInStage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreNoOldBackupsPendingToDelete() As String
        Get
            Return ResourceManager.GetString("ThereAreNoOldBackupsPendingToDelete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreSeveralRecordsOfParameter() As String
        Get
            Return ResourceManager.GetString("ThereAreSeveralRecordsOfParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreTooManyArgumentsToRepresentTheChart() As String
        Get
            Return ResourceManager.GetString("ThereAreTooManyArgumentsToRepresentTheChart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereAreUnsavedChangesAskEnsureWantCloseAndLoseChanges() As String
        Get
            Return ResourceManager.GetString("ThereAreUnsavedChangesAskEnsureWantCloseAndLoseChanges", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheReceibtDateMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheReceibtDateMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheReceibtMustHaveACode() As String
        Get
            Return ResourceManager.GetString("TheReceibtMustHaveACode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheReferenceToThePanelControllerHasBeenLost() As String
        Get
            Return ResourceManager.GetString("TheReferenceToThePanelControllerHasBeenLost", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheReferenceToThePanelHasBeenLost() As String
        Get
            Return ResourceManager.GetString("TheReferenceToThePanelHasBeenLost", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheReferenceToThePanelManagerHasBeenLost() As String
        Get
            Return ResourceManager.GetString("TheReferenceToThePanelManagerHasBeenLost", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsAnErrorWithTheQuery() As String
        Get
            Return ResourceManager.GetString("ThereIsAnErrorWithTheQuery", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsAProblemInYourInstallation() As String
        Get
            Return ResourceManager.GetString("ThereIsAProblemInYourInstallation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsAProblemWithThePostprocessCode() As String
        Get
            Return ResourceManager.GetString("ThereIsAProblemWithThePostprocessCode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsAProblemWithThePreprocessCode() As String
        Get
            Return ResourceManager.GetString("ThereIsAProblemWithThePreprocessCode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsAReportWithTheSameGuidOfParameter() As String
        Get
            Return ResourceManager.GetString("ThereIsAReportWithTheSameGuidOfParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsASyntaxError() As String
        Get
            Return ResourceManager.GetString("ThereIsASyntaxError", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsNoDocumentAssigned() As String
        Get
            Return ResourceManager.GetString("ThereIsNoDocumentAssigned", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsNoEstablishedConnectionAtThisTime() As String
        Get
            Return ResourceManager.GetString("ThereIsNoEstablishedConnectionAtThisTime", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsNoFilePendingToLoad() As String
        Get
            Return ResourceManager.GetString("ThereIsNoFilePendingToLoad", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereIsNotEnoughDataToRepresentAChart() As String
        Get
            Return ResourceManager.GetString("ThereIsNotEnoughDataToRepresentAChart", resourceCulture)
        End Get
    End Property
End Class
End Namespace
