Namespace Language
''' <summary>
''' Keys that callers read and the other halves of this class lack; the strings are in Literals.resx.
''' </summary>
Partial Public Class Literals

    Public Shared ReadOnly Property ACommitMessageMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("ACommitMessageMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property City() As String
        Get
            Return ResourceManager.GetString("City", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Clone() As String
        Get
            Return ResourceManager.GetString("Clone", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CloneRepository() As String
        Get
            Return ResourceManager.GetString("CloneRepository", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Cloning() As String
        Get
            Return ResourceManager.GetString("Cloning", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Commit() As String
        Get
            Return ResourceManager.GetString("Commit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Contact() As String
        Get
            Return ResourceManager.GetString("Contact", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CouldNotCloneRepository() As String
        Get
            Return ResourceManager.GetString("CouldNotCloneRepository", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CouldNotDeleteTheFolderParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("CouldNotDeleteTheFolderParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CouldNotDetermineCurrentVersion() As String
        Get
            Return ResourceManager.GetString("CouldNotDetermineCurrentVersion", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CouldNotDetermineIfExistsAnyUpdateAvailable() As String
        Get
            Return ResourceManager.GetString("CouldNotDetermineIfExistsAnyUpdateAvailable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CouldNotGetRepositoryInformationCheckRepositoryAddressIsWellWrittenAndCredentialsAreCorrect() As String
        Get
            Return ResourceManager.GetString("CouldNotGetRepositoryInformationCheckRepositoryAddressIsWellWrittenAndCredentialsAreCorrect", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Countries() As String
        Get
            Return ResourceManager.GetString("Countries", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Country() As String
        Get
            Return ResourceManager.GetString("Country", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Domain() As String
        Get
            Return ResourceManager.GetString("Domain", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EachMarkdownbuilderCanOnlyBeUsedOnce() As String
        Get
            Return ResourceManager.GetString("EachMarkdownbuilderCanOnlyBeUsedOnce", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EventCorrectlyRegistered() As String
        Get
            Return ResourceManager.GetString("EventCorrectlyRegistered", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExcelContentNotDefined() As String
        Get
            Return ResourceManager.GetString("ExcelContentNotDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExcelGeneratedCorrectly() As String
        Get
            Return ResourceManager.GetString("ExcelGeneratedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExistsUpdateAvailableWillBeDownloadedAndInstalledAutomaticallyParenthesesUpdateColonParameter() As String
        Get
            Return ResourceManager.GetString("ExistsUpdateAvailableWillBeDownloadedAndInstalledAutomaticallyParenthesesUpdateColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FontSize() As String
        Get
            Return ResourceManager.GetString("FontSize", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Forum() As String
        Get
            Return ResourceManager.GetString("Forum", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FreeVersionsAreNotForCommercialUse() As String
        Get
            Return ResourceManager.GetString("FreeVersionsAreNotForCommercialUse", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GeneratingExcelEllipsis() As String
        Get
            Return ResourceManager.GetString("GeneratingExcelEllipsis", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IHaveACronSydadex() As String
        Get
            Return ResourceManager.GetString("IHaveACronSydadex", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IfPasswordIsSpecifiedAUserMustAlsoBeSpecified() As String
        Get
            Return ResourceManager.GetString("IfPasswordIsSpecifiedAUserMustAlsoBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IfYouNeedToCustomizeConfigurationProxyAccessesForUpdatingAndEmailRegistration() As String
        Get
            Return ResourceManager.GetString("IfYouNeedToCustomizeConfigurationProxyAccessesForUpdatingAndEmailRegistration", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ImageParameter() As String
        Get
            Return ResourceManager.GetString("ImageParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ImagesNotWellSorted() As String
        Get
            Return ResourceManager.GetString("ImagesNotWellSorted", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LastVersionAvailableIsParameterAlthoughWillNotBeInstalledNowBecauseCurrentExecutionModeParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("LastVersionAvailableIsParameterAlthoughWillNotBeInstalledNowBecauseCurrentExecutionModeParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LastVersionAvailableIsParameterParenthesesCurrentVersionColonParameter() As String
        Get
            Return ResourceManager.GetString("LastVersionAvailableIsParameterParenthesesCurrentVersionColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LoginUser() As String
        Get
            Return ResourceManager.GetString("LoginUser", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mail() As String
        Get
            Return ResourceManager.GetString("Mail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NetworkProxyConfiguration() As String
        Get
            Return ResourceManager.GetString("NetworkProxyConfiguration", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoFilesHaveBeenSelected() As String
        Get
            Return ResourceManager.GetString("NoFilesHaveBeenSelected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoSourceHasBeenSelected() As String
        Get
            Return ResourceManager.GetString("NoSourceHasBeenSelected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotExistsAvailableUpdateParenthesesCurrentVersionColonParamether() As String
        Get
            Return ResourceManager.GetString("NotExistsAvailableUpdateParenthesesCurrentVersionColonParamether", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Organization() As String
        Get
            Return ResourceManager.GetString("Organization", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Password() As String
        Get
            Return ResourceManager.GetString("Password", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Proxy() As String
        Get
            Return ResourceManager.GetString("Proxy", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ReadingErrorParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("ReadingErrorParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ReleaseNotes() As String
        Get
            Return ResourceManager.GetString("ReleaseNotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RepositoryProperties() As String
        Get
            Return ResourceManager.GetString("RepositoryProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SearchForUpdatesParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SearchForUpdatesParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SetProxyServerAccess() As String
        Get
            Return ResourceManager.GetString("SetProxyServerAccess", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Shortcuts() As String
        Get
            Return ResourceManager.GetString("Shortcuts", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowPassword() As String
        Get
            Return ResourceManager.GetString("ShowPassword", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("SourceMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SydadexLinceseNumberCanBeRequested() As String
        Get
            Return ResourceManager.GetString("SydadexLinceseNumberCanBeRequested", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Synchronization() As String
        Get
            Return ResourceManager.GetString("Synchronization", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TechnicalSupport() As String
        Get
            Return ResourceManager.GetString("TechnicalSupport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThankYouForTryingSydadex() As String
        Get
            Return ResourceManager.GetString("ThankYouForTryingSydadex", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogHasBeenModifiedByAnotherProgramAndHasBeenUpdatedSuccessfully() As String
        Get
            Return ResourceManager.GetString("TheCatalogHasBeenModifiedByAnotherProgramAndHasBeenUpdatedSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogOfThisDocumentHasBeenUpdatedThisUsuallyOccursWhenChangesOrImprovementsPublishedOnServer() As String
        Get
            Return ResourceManager.GetString("TheCatalogOfThisDocumentHasBeenUpdatedThisUsuallyOccursWhenChangesOrImprovementsPublishedOnServer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheDestinationDirectoryMustBeSelected() As String
        Get
            Return ResourceManager.GetString("TheDestinationDirectoryMustBeSelected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheRepositoryHasBeenAccessedCorrectly() As String
        Get
            Return ResourceManager.GetString("TheRepositoryHasBeenAccessedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheSelectedDirectoryIsNotAGitDirectory() As String
        Get
            Return ResourceManager.GetString("TheSelectedDirectoryIsNotAGitDirectory", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheSelectedDirectoryIsNotEmpty() As String
        Get
            Return ResourceManager.GetString("TheSelectedDirectoryIsNotEmpty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThereWasAnErrorWhileCommitting() As String
        Get
            Return ResourceManager.GetString("ThereWasAnErrorWhileCommitting", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThisFolderAlreadyGitRepositoryParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("ThisFolderAlreadyGitRepositoryParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToGetSydadexLicenceJustNeedToFillForm() As String
        Get
            Return ResourceManager.GetString("ToGetSydadexLicenceJustNeedToFillForm", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UnknownFileContent() As String
        Get
            Return ResourceManager.GetString("UnknownFileContent", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UserFullName() As String
        Get
            Return ResourceManager.GetString("UserFullName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UserSelection() As String
        Get
            Return ResourceManager.GetString("UserSelection", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Username() As String
        Get
            Return ResourceManager.GetString("Username", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidProductKey() As String
        Get
            Return ResourceManager.GetString("ValidProductKey", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidateLicenseNumber() As String
        Get
            Return ResourceManager.GetString("ValidateLicenseNumber", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValidatingProductKeyElipsis() As String
        Get
            Return ResourceManager.GetString("ValidatingProductKeyElipsis", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValueLowercase() As String
        Get
            Return ResourceManager.GetString("ValueLowercase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ValuesLowercase() As String
        Get
            Return ResourceManager.GetString("ValuesLowercase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property [Variable]() As String
        Get
            Return ResourceManager.GetString("Variable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Verify() As String
        Get
            Return ResourceManager.GetString("Verify", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Verifying() As String
        Get
            Return ResourceManager.GetString("Verifying", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerifyingAccessToken() As String
        Get
            Return ResourceManager.GetString("VerifyingAccessToken", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerifyingLicense() As String
        Get
            Return ResourceManager.GetString("VerifyingLicense", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerifyingProfileColonParameter() As String
        Get
            Return ResourceManager.GetString("VerifyingProfileColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ViewCreation() As String
        Get
            Return ResourceManager.GetString("ViewCreation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WeAreEnjoyingYourExperienceSoFar() As String
        Get
            Return ResourceManager.GetString("WeAreEnjoyingYourExperienceSoFar", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WebSite() As String
        Get
            Return ResourceManager.GetString("WebSite", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WhenGroupColumnsExistsNeedTospecifyOrderColumns() As String
        Get
            Return ResourceManager.GetString("WhenGroupColumnsExistsNeedTospecifyOrderColumns", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WhereToSave() As String
        Get
            Return ResourceManager.GetString("WhereToSave", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WithoutProxy() As String
        Get
            Return ResourceManager.GetString("WithoutProxy", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WorkingDirectory() As String
        Get
            Return ResourceManager.GetString("WorkingDirectory", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WpfApplicationLoaded() As String
        Get
            Return ResourceManager.GetString("WpfApplicationLoaded", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property XmlFileNotSpecified() As String
        Get
            Return ResourceManager.GetString("XmlFileNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YellowSubmarine() As String
        Get
            Return ResourceManager.GetString("YellowSubmarine", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouCanAlsoTryToUpdateTheProgramByRunningTheFollowingCommandColon() As String
        Get
            Return ResourceManager.GetString("YouCanAlsoTryToUpdateTheProgramByRunningTheFollowingCommandColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouHaveTwoOptionsNowFreeVersionOrBuySydadex() As String
        Get
            Return ResourceManager.GetString("YouHaveTwoOptionsNowFreeVersionOrBuySydadex", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustChooseTheNameOfTheReport() As String
        Get
            Return ResourceManager.GetString("YouMustChooseTheNameOfTheReport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustDefinieVariableToUseThem() As String
        Get
            Return ResourceManager.GetString("YouMustDefinieVariableToUseThem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSelectAUser() As String
        Get
            Return ResourceManager.GetString("YouMustSelectAUser", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSelectAnItem() As String
        Get
            Return ResourceManager.GetString("YouMustSelectAnItem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSelectColumnsToCheck() As String
        Get
            Return ResourceManager.GetString("YouMustSelectColumnsToCheck", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSpecifyANameForThisColumn() As String
        Get
            Return ResourceManager.GetString("YouMustSpecifyANameForThisColumn", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSpecifyConnectionName() As String
        Get
            Return ResourceManager.GetString("YouMustSpecifyConnectionName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouMustSpecifyFileName() As String
        Get
            Return ResourceManager.GetString("YouMustSpecifyFileName", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property YouNeedLinceseNumberToUseSydadexSolutionCanGetOneFromDemoSydadex() As String
        Get
            Return ResourceManager.GetString("YouNeedLinceseNumberToUseSydadexSolutionCanGetOneFromDemoSydadex", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZipNotContainsSingleFile() As String
        Get
            Return ResourceManager.GetString("ZipNotContainsSingleFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CriteriaDescriptor() As String
        Get
            Return ResourceManager.GetString("CriteriaDescriptor", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Datasource() As String
        Get
            Return ResourceManager.GetString("Datasource", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FontProperties() As String
        Get
            Return ResourceManager.GetString("FontProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Main() As String
        Get
            Return ResourceManager.GetString("Main", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property QueryCriteria() As String
        Get
            Return ResourceManager.GetString("QueryCriteria", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SearchCriteria() As String
        Get
            Return ResourceManager.GetString("SearchCriteria", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SeeSqlStatements() As String
        Get
            Return ResourceManager.GetString("SeeSqlStatements", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SelectAll() As String
        Get
            Return ResourceManager.GetString("SelectAll", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SelectionRequired() As String
        Get
            Return ResourceManager.GetString("SelectionRequired", resourceCulture)
        End Get
    End Property

End Class
End Namespace
