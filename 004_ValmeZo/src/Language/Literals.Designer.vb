Namespace Language
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Partial Public Class Literals
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ValmeZo.Literals", GetType(Literals).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property _404FileNotFound() As String
        Get
            Return ResourceManager.GetString("_404FileNotFound", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Alias() As String
        Get
            Return ResourceManager.GetString("_Alias", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Boolean() As String
        Get
            Return ResourceManager.GetString("_Boolean", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Date() As String
        Get
            Return ResourceManager.GetString("_Date", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Default() As String
        Get
            Return ResourceManager.GetString("_Default", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Error() As String
        Get
            Return ResourceManager.GetString("_Error", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Function() As String
        Get
            Return ResourceManager.GetString("_Function", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _New() As String
        Get
            Return ResourceManager.GetString("_New", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _ReadOnly() As String
        Get
            Return ResourceManager.GetString("_ReadOnly", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Select() As String
        Get
            Return ResourceManager.GetString("_Select", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _Stop() As String
        Get
            Return ResourceManager.GetString("_Stop", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property _String() As String
        Get
            Return ResourceManager.GetString("_String", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property About() As String
        Get
            Return ResourceManager.GetString("About", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AboutSydadex() As String
        Get
            Return ResourceManager.GetString("AboutSydadex", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Above() As String
        Get
            Return ResourceManager.GetString("Above", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ACalendarMustBeSelected() As String
        Get
            Return ResourceManager.GetString("ACalendarMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ACatalogHasNotBeenSetToTheEditor() As String
        Get
            Return ResourceManager.GetString("ACatalogHasNotBeenSetToTheEditor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Accept() As String
        Get
            Return ResourceManager.GetString("Accept", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AcceptChanges() As String
        Get
            Return ResourceManager.GetString("AcceptChanges", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AccessKey() As String
        Get
            Return ResourceManager.GetString("AccessKey", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AccessTypeColon() As String
        Get
            Return ResourceManager.GetString("AccessTypeColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Acknowledgment() As String
        Get
            Return ResourceManager.GetString("Acknowledgment", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AConstructorWithASingleParameterHasNotBeenFoundInEditorParameterBetweenQuotesCreateConstructorToBeAbleToCreateNewElementsOfTypeParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AConstructorWithASingleParameterHasNotBeenFoundInEditorParameterBetweenQuotesCreateC" & _
                    "onstructorToBeAbleToCreateNewElementsOfTypeParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Action() As String
        Get
            Return ResourceManager.GetString("Action", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActionCanceledByTheUser() As String
        Get
            Return ResourceManager.GetString("ActionCanceledByTheUser", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActionColon() As String
        Get
            Return ResourceManager.GetString("ActionColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActionExecutedSuccessfully() As String
        Get
            Return ResourceManager.GetString("ActionExecutedSuccessfully", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Actions() As String
        Get
            Return ResourceManager.GetString("Actions", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActionsColon() As String
        Get
            Return ResourceManager.GetString("ActionsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Activated() As String
        Get
            Return ResourceManager.GetString("Activated", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ActivityLog() As String
        Get
            Return ResourceManager.GetString("ActivityLog", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Add() As String
        Get
            Return ResourceManager.GetString("Add", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddCalculatedColumn() As String
        Get
            Return ResourceManager.GetString("AddCalculatedColumn", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddCalculatedColumnElipsis() As String
        Get
            Return ResourceManager.GetString("AddCalculatedColumnElipsis", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddColumn() As String
        Get
            Return ResourceManager.GetString("AddColumn", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdditionalInformation() As String
        Get
            Return ResourceManager.GetString("AdditionalInformation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdditionalTablesColon() As String
        Get
            Return ResourceManager.GetString("AdditionalTablesColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddressColon() As String
        Get
            Return ResourceManager.GetString("AddressColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddServerSydadexExamples() As String
        Get
            Return ResourceManager.GetString("AddServerSydadexExamples", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AddWhereClause() As String
        Get
            Return ResourceManager.GetString("AddWhereClause", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ADirectoryMustBeSelected() As String
        Get
            Return ResourceManager.GetString("ADirectoryMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ADivideBPercentageBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("ADivideBPercentageBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ADivideBRatioBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("ADivideBRatioBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdjustWidthAutomatically() As String
        Get
            Return ResourceManager.GetString("AdjustWidthAutomatically", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedFilter() As String
        Get
            Return ResourceManager.GetString("AdvancedFilter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedFilters() As String
        Get
            Return ResourceManager.GetString("AdvancedFilters", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedFormula() As String
        Get
            Return ResourceManager.GetString("AdvancedFormula", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedOperators() As String
        Get
            Return ResourceManager.GetString("AdvancedOperators", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedPluralFemale() As String
        Get
            Return ResourceManager.GetString("AdvancedPluralFemale", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AdvancedPluralMale() As String
        Get
            Return ResourceManager.GetString("AdvancedPluralMale", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AFileToExecuteMustBeSelected() As String
        Get
            Return ResourceManager.GetString("AFileToExecuteMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AliasColon() As String
        Get
            Return ResourceManager.GetString("AliasColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property All() As String
        Get
            Return ResourceManager.GetString("All", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllAccountDataCorrectlyEvaluated() As String
        Get
            Return ResourceManager.GetString("AllAccountDataCorrectlyEvaluated", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("AllBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllImagesAreAccesibleCheck() As String
        Get
            Return ResourceManager.GetString("AllImagesAreAccesibleCheck", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllJoinsHaveBeenVerifiedCorrectly() As String
        Get
            Return ResourceManager.GetString("AllJoinsHaveBeenVerifiedCorrectly", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowAddRecords() As String
        Get
            Return ResourceManager.GetString("AllowAddRecords", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowAnonymousAccess() As String
        Get
            Return ResourceManager.GetString("AllowAnonymousAccess", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowChangeTheTableSortingParenthesesToPreventSortingByClickingColumn() As String
        Get
            Return ResourceManager.GetString("AllowChangeTheTableSortingParenthesesToPreventSortingByClickingColumn", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowDeleteRecords() As String
        Get
            Return ResourceManager.GetString("AllowDeleteRecords", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowFilterTheQueryResultParenthesesHidesOrShowsTheFilterIconThatAppearsLeavingTheCursorOnColumnHeader() As String
        Get
            Return ResourceManager.GetString("AllowFilterTheQueryResultParenthesesHidesOrShowsTheFilterIconThatAppearsLeavingTheCu" & _
                    "rsorOnColumnHeader", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowHorizontalZoom() As String
        Get
            Return ResourceManager.GetString("AllowHorizontalZoom", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowListsOfValuesOfThisBusinessItem() As String
        Get
            Return ResourceManager.GetString("AllowListsOfValuesOfThisBusinessItem", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowReorderTheColumnsParenthesesToPreventUnintentionalModificationOfTheQuery() As String
        Get
            Return ResourceManager.GetString("AllowReorderTheColumnsParenthesesToPreventUnintentionalModificationOfTheQuery", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowSavingFilesWithSyntaxErrors() As String
        Get
            Return ResourceManager.GetString("AllowSavingFilesWithSyntaxErrors", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowsDataInputColon() As String
        Get
            Return ResourceManager.GetString("AllowsDataInputColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllowVerticalZoom() As String
        Get
            Return ResourceManager.GetString("AllowVerticalZoom", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllProfilesMustInformTableNamesToPublish() As String
        Get
            Return ResourceManager.GetString("AllProfilesMustInformTableNamesToPublish", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllRightsReserved() As String
        Get
            Return ResourceManager.GetString("AllRightsReserved", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllTablesAreUpdated() As String
        Get
            Return ResourceManager.GetString("AllTablesAreUpdated", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllTablesHaveBeenGeneratedCorrectly() As String
        Get
            Return ResourceManager.GetString("AllTablesHaveBeenGeneratedCorrectly", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllTablesHaveBeenUpdatedSuccessfully() As String
        Get
            Return ResourceManager.GetString("AllTablesHaveBeenUpdatedSuccessfully", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllVerifiedCorrectly() As String
        Get
            Return ResourceManager.GetString("AllVerifiedCorrectly", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AlternateRowsColor() As String
        Get
            Return ResourceManager.GetString("AlternateRowsColor", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AlternativeConnection() As String
        Get
            Return ResourceManager.GetString("AlternativeConnection", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AlwaysShowZero() As String
        Get
            Return ResourceManager.GetString("AlwaysShowZero", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AmazonCredentials() As String
        Get
            Return ResourceManager.GetString("AmazonCredentials", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AmazonS3() As String
        Get
            Return ResourceManager.GetString("AmazonS3", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AMinusBDividedBPercentageBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("AMinusBDividedBPercentageBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AmountColon() As String
        Get
            Return ResourceManager.GetString("AmountColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ANameForThisEnvironmentMustBeEstablished() As String
        Get
            Return ResourceManager.GetString("ANameForThisEnvironmentMustBeEstablished", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnAssignedDocumentAlreadyExistsAskWantOverwrite() As String
        Get
            Return ResourceManager.GetString("AnAssignedDocumentAlreadyExistsAskWantOverwrite", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnAvailableUpdateExists() As String
        Get
            Return ResourceManager.GetString("AnAvailableUpdateExists", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AndLowerCase() As String
        Get
            Return ResourceManager.GetString("AndLowerCase", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Andorra() As String
        Get
            Return ResourceManager.GetString("Andorra", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AndUpperCase() As String
        Get
            Return ResourceManager.GetString("AndUpperCase", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnEnvironmentMustBeSelected() As String
        Get
            Return ResourceManager.GetString("AnEnvironmentMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnErrorOccurredDuringDataValidation() As String
        Get
            Return ResourceManager.GetString("AnErrorOccurredDuringDataValidation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnErrorOccurredDuringExecution() As String
        Get
            Return ResourceManager.GetString("AnErrorOccurredDuringExecution", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnErrorOccurredDuringQueryExecution() As String
        Get
            Return ResourceManager.GetString("AnErrorOccurredDuringQueryExecution", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnErrorOccurredInTheApplicationAndWillNowClose() As String
        Get
            Return ResourceManager.GetString("AnErrorOccurredInTheApplicationAndWillNowClose", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnErrorOccurredWhileReadingTheFile() As String
        Get
            Return ResourceManager.GetString("AnErrorOccurredWhileReadingTheFile", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnimateGraphic() As String
        Get
            Return ResourceManager.GetString("AnimateGraphic", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnImportedTableWithAliasParameterBetweenQuotesAlreadyExists() As String
        Get
            Return ResourceManager.GetString("AnImportedTableWithAliasParameterBetweenQuotesAlreadyExists", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnItemMustBeSelected() As String
        Get
            Return ResourceManager.GetString("AnItemMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnItemWithSameKeyParameterBetweenQuotesWasAlreadyAdded() As String
        Get
            Return ResourceManager.GetString("AnItemWithSameKeyParameterBetweenQuotesWasAlreadyAdded", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnonymousAccess() As String
        Get
            Return ResourceManager.GetString("AnonymousAccess", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoObjectOfTypeTypeWasExpectedButIsTypeParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AnoObjectOfTypeTypeWasExpectedButIsTypeParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnotherSqlServer() As String
        Get
            Return ResourceManager.GetString("AnotherSqlServer", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnUnexpectedErrorOccurredDuringConnectionStringCreation() As String
        Get
            Return ResourceManager.GetString("AnUnexpectedErrorOccurredDuringConnectionStringCreation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnUnexpectedErrorOccurredDuringThisCommandExecution() As String
        Get
            Return ResourceManager.GetString("AnUnexpectedErrorOccurredDuringThisCommandExecution", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnUnexpectedErrorOccurredWhileExportingInformation() As String
        Get
            Return ResourceManager.GetString("AnUnexpectedErrorOccurredWhileExportingInformation", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnUnexpectedFileHasBeenDeletedColonParameter() As String
        Get
            Return ResourceManager.GetString("AnUnexpectedFileHasBeenDeletedColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnUnidentifiedErrorOccurredWhileSendingTheTestEmail() As String
        Get
            Return ResourceManager.GetString("AnUnidentifiedErrorOccurredWhileSendingTheTestEmail", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AParameterWithThisKeyAlreadyExists() As String
        Get
            Return ResourceManager.GetString("AParameterWithThisKeyAlreadyExists", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ApplicationLoadCompleted() As String
        Get
            Return ResourceManager.GetString("ApplicationLoadCompleted", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ApplyingTemplateToTheTestFile() As String
        Get
            Return ResourceManager.GetString("ApplyingTemplateToTheTestFile", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property APublishedVersionAlreadyExists() As String
        Get
            Return ResourceManager.GetString("APublishedVersionAlreadyExists", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Arab() As String
        Get
            Return ResourceManager.GetString("Arab", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Area() As String
        Get
            Return ResourceManager.GetString("Area", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Areas() As String
        Get
            Return ResourceManager.GetString("Areas", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AReportMustBeSelected() As String
        Get
            Return ResourceManager.GetString("AReportMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AreUniqueCandidatesColon() As String
        Get
            Return ResourceManager.GetString("AreUniqueCandidatesColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Argentina() As String
        Get
            Return ResourceManager.GetString("Argentina", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ArgumentsSwapped() As String
        Get
            Return ResourceManager.GetString("ArgumentsSwapped", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Ascending() As String
        Get
            Return ResourceManager.GetString("Ascending", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ASingleQueryMustBeUsed() As String
        Get
            Return ResourceManager.GetString("ASingleQueryMustBeUsed", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ASiteMustBeSelected() As String
        Get
            Return ResourceManager.GetString("ASiteMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskDeleteParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskDeleteParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskDeleteTheJobParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskDeleteTheJobParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantDeleteParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantDeleteParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantDeleteTheFile() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantDeleteTheFile", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantDeleteThisPanel() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantDeleteThisPanel", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantDeleteThisSheet() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantDeleteThisSheet", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantDeleteThisStarColonParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantDeleteThisStarColonParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantMoveSheetToThisNewPosition() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantMoveSheetToThisNewPosition", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantReloadFileAndLoseChanges() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantReloadFileAndLoseChanges", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantSaveItWithErrors() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantSaveItWithErrors", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskEnsureWantUpdateSydadexServerToVersionParameter() As String
        Get
            Return ResourceManager.GetString("AskEnsureWantUpdateSydadexServerToVersionParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskSaveChangesOfParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskSaveChangesOfParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteAllSelectedBusinessItems() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteAllSelectedBusinessItems", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteAllSelectedCubeElements() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteAllSelectedCubeElements", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteConnectionParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteConnectionParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteCubeParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteCubeParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteFilterParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteFilterParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteTheLicenseCurrentlyUsing() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteTheLicenseCurrentlyUsing", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteTheParameterParameter() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteTheParameterParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantDeleteTheReportParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantDeleteTheReportParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantRemoveParameterParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantRemoveParameterParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantRenameThisFileToParameter() As String
        Get
            Return ResourceManager.GetString("AskWantRenameThisFileToParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantSaveChangesToTheDocumentationOfParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantSaveChangesToTheDocumentationOfParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantToCheckTheseParameterJoinsLastVerificationDateColonParameterLastVerificationTimeColonParameterSeconds() As String
        Get
            Return ResourceManager.GetString("AskWantToCheckTheseParameterJoinsLastVerificationDateColonParameterLastVerificationTim" & _
                    "eColonParameterSeconds", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantToCheckThisJoinLastVerificationDataColonParameterLastVerificationTimeColonParameterSeconds() As String
        Get
            Return ResourceManager.GetString("AskWantToCheckThisJoinLastVerificationDataColonParameterLastVerificationTimeColonParam" & _
                    "eterSeconds", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantToDeleteTheFolderParameterBetweenQuotesAndAllItsContents() As String
        Get
            Return ResourceManager.GetString("AskWantToDeleteTheFolderParameterBetweenQuotesAndAllItsContents", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantToMoveTheDocumentToParameterBetweenQuotes() As String
        Get
            Return ResourceManager.GetString("AskWantToMoveTheDocumentToParameterBetweenQuotes", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AskWantToUpdateThem() As String
        Get
            Return ResourceManager.GetString("AskWantToUpdateThem", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ATemporaryCopyOfTheModifiedFilesHasBeenSavedCanRecoverFilesNextTimeOpenThisProject() As String
        Get
            Return ResourceManager.GetString("ATemporaryCopyOfTheModifiedFilesHasBeenSavedCanRecoverFilesNextTimeOpenThisProject", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AtLeastParameterParameterMustBeSelected() As String
        Get
            Return ResourceManager.GetString("AtLeastParameterParameterMustBeSelected", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AttachedColon() As String
        Get
            Return ResourceManager.GetString("AttachedColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AtTheBeginning() As String
        Get
            Return ResourceManager.GetString("AtTheBeginning", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AtTheEnd() As String
        Get
            Return ResourceManager.GetString("AtTheEnd", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AttributeName() As String
        Get
            Return ResourceManager.GetString("AttributeName", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AttributesColon() As String
        Get
            Return ResourceManager.GetString("AttributesColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AttributesOfParameter() As String
        Get
            Return ResourceManager.GetString("AttributesOfParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AuditFields() As String
        Get
            Return ResourceManager.GetString("AuditFields", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Australia() As String
        Get
            Return ResourceManager.GetString("Australia", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Austria() As String
        Get
            Return ResourceManager.GetString("Austria", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AuthenticationModeColon() As String
        Get
            Return ResourceManager.GetString("AuthenticationModeColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AuthorColon() As String
        Get
            Return ResourceManager.GetString("AuthorColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Authorization() As String
        Get
            Return ResourceManager.GetString("Authorization", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Authorizations() As String
        Get
            Return ResourceManager.GetString("Authorizations", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutomaticDetection() As String
        Get
            Return ResourceManager.GetString("AutomaticDetection", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutomaticUpdatesAreDisabled() As String
        Get
            Return ResourceManager.GetString("AutomaticUpdatesAreDisabled", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutoRename() As String
        Get
            Return ResourceManager.GetString("AutoRename", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutoRouteSydadexXmlFilesCxmlBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("AutoRouteSydadexXmlFilesCxmlBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutoRouteMarkdownFilesMdBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("AutoRouteMarkdownFilesMdBetweenParentheses", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Available() As String
        Get
            Return ResourceManager.GetString("Available", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AvailableColumnsColon() As String
        Get
            Return ResourceManager.GetString("AvailableColumnsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AvailableLanguagesColon() As String
        Get
            Return ResourceManager.GetString("AvailableLanguagesColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AVariableWithThisNameAlreadyExists() As String
        Get
            Return ResourceManager.GetString("AVariableWithThisNameAlreadyExists", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Average() As String
        Get
            Return ResourceManager.GetString("Average", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AvoidIncludingTheSameTableSeveralTimesInTheSameDiagramColon() As String
        Get
            Return ResourceManager.GetString("AvoidIncludingTheSameTableSeveralTimesInTheSameDiagramColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Awaiting() As String
        Get
            Return ResourceManager.GetString("Awaiting", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AwaitingElipsis() As String
        Get
            Return ResourceManager.GetString("AwaitingElipsis", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BackgroundColorColon() As String
        Get
            Return ResourceManager.GetString("BackgroundColorColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BackupPathMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("BackupPathMustBeSpecified", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BackupsFolder() As String
        Get
            Return ResourceManager.GetString("BackupsFolder", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BackupStartsAtColon() As String
        Get
            Return ResourceManager.GetString("BackupStartsAtColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BadExtensionDefinitionExceptionMessage() As String
        Get
            Return ResourceManager.GetString("BadExtensionDefinitionExceptionMessage", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BadRouteDefinitionColonParameter() As String
        Get
            Return ResourceManager.GetString("BadRouteDefinitionColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BadSegmentDefinitionColonParameter() As String
        Get
            Return ResourceManager.GetString("BadSegmentDefinitionColonParameter", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BakDirectoryNotSpecified() As String
        Get
            Return ResourceManager.GetString("BakDirectoryNotSpecified", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Bar() As String
        Get
            Return ResourceManager.GetString("Bar", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Bars() As String
        Get
            Return ResourceManager.GetString("Bars", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BaseDirectoryNotSpecified() As String
        Get
            Return ResourceManager.GetString("BaseDirectoryNotSpecified", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Basics() As String
        Get
            Return ResourceManager.GetString("Basics", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Basque() As String
        Get
            Return ResourceManager.GetString("Basque", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BatchFiles() As String
        Get
            Return ResourceManager.GetString("BatchFiles", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Belgium() As String
        Get
            Return ResourceManager.GetString("Belgium", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Below() As String
        Get
            Return ResourceManager.GetString("Below", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Between() As String
        Get
            Return ResourceManager.GetString("Between", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BetweenAllSydadexApplicationsAndUsersOfThisMachine() As String
        Get
            Return ResourceManager.GetString("BetweenAllSydadexApplicationsAndUsersOfThisMachine", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BetweenAllSydadexApplicationsOfThisUser() As String
        Get
            Return ResourceManager.GetString("BetweenAllSydadexApplicationsOfThisUser", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BindingErrorsColon() As String
        Get
            Return ResourceManager.GetString("BindingErrorsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Bindings() As String
        Get
            Return ResourceManager.GetString("Bindings", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BindingsColon() As String
        Get
            Return ResourceManager.GetString("BindingsColon", resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property BmpImage() As String
        Get
            Return ResourceManager.GetString("BmpImage", resourceCulture)
        End Get
    End Property
    
End Class
End Namespace
