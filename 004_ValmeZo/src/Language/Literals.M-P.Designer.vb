Option Strict On
Option Explicit On


Namespace Language
Partial Public Class Literals

    Public Shared ReadOnly Property ManualEntry As String
        Get
            Return ResourceManager.GetString("ManualEntry", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Map As String
        Get
            Return ResourceManager.GetString("Map", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MapAttributeColon As String
        Get
            Return ResourceManager.GetString("MapAttributeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MapsRequireOneGeographicDimension As String
        Get
            Return ResourceManager.GetString("MapsRequireOneGeographicDimension", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MapUpperCase As String
        Get
            Return ResourceManager.GetString("MapUpperCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Margin As String
        Get
            Return ResourceManager.GetString("Margin", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Margins As String
        Get
            Return ResourceManager.GetString("Margins", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Maximum As String
        Get
            Return ResourceManager.GetString("Maximum", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MaximumValueColon As String
        Get
            Return ResourceManager.GetString("MaximumValueColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MergeCells As String
        Get
            Return ResourceManager.GetString("MergeCells", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Message As String
        Get
            Return ResourceManager.GetString("Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MessageOutputNotSet As String
        Get
            Return ResourceManager.GetString("MessageOutputNotSet", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Messages As String
        Get
            Return ResourceManager.GetString("Messages", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mexico As String
        Get
            Return ResourceManager.GetString("Mexico", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Minimum As String
        Get
            Return ResourceManager.GetString("Minimum", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MinimumValueColon As String
        Get
            Return ResourceManager.GetString("MinimumValueColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MinimumVersionSupportedColon As String
        Get
            Return ResourceManager.GetString("MinimumVersionSupportedColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MissingMemoryLocationQuestion As String
        Get
            Return ResourceManager.GetString("MissingMemoryLocationQuestion", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Modify As String
        Get
            Return ResourceManager.GetString("Modify", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Month As String
        Get
            Return ResourceManager.GetString("Month", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MonthFieldColon As String
        Get
            Return ResourceManager.GetString("MonthFieldColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MonthOfParameter As String
        Get
            Return ResourceManager.GetString("MonthOfParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MoreTests As String
        Get
            Return ResourceManager.GetString("MoreTests", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Morocco As String
        Get
            Return ResourceManager.GetString("Morocco", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MultipleMethodsWithSameAttributeExceptionMessage As String
        Get
            Return ResourceManager.GetString("MultipleMethodsWithSameAttributeExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MultipleSelection As String
        Get
            Return ResourceManager.GetString("MultipleSelection", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Multivalue As String
        Get
            Return ResourceManager.GetString("Multivalue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Name As String
        Get
            Return ResourceManager.GetString("Name", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NameColon As String
        Get
            Return ResourceManager.GetString("NameColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NameColonParameter As String
        Get
            Return ResourceManager.GetString("NameColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NameOfSourceDatabaseNotSpecified As String
        Get
            Return ResourceManager.GetString("NameOfSourceDatabaseNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NavigateBackwards As String
        Get
            Return ResourceManager.GetString("NavigateBackwards", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NavigateForward As String
        Get
            Return ResourceManager.GetString("NavigateForward", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NestedDonuts As String
        Get
            Return ResourceManager.GetString("NestedDonuts", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Netherlands As String
        Get
            Return ResourceManager.GetString("Netherlands", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NetworkConfiguration As String
        Get
            Return ResourceManager.GetString("NetworkConfiguration", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NetworkCredential As String
        Get
            Return ResourceManager.GetString("NetworkCredential", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NetworkCredentials As String
        Get
            Return ResourceManager.GetString("NetworkCredentials", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewAction As String
        Get
            Return ResourceManager.GetString("NewAction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewAlias As String
        Get
            Return ResourceManager.GetString("NewAlias", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewAliasColon As String
        Get
            Return ResourceManager.GetString("NewAliasColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewAttribute As String
        Get
            Return ResourceManager.GetString("NewAttribute", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewBinding As String
        Get
            Return ResourceManager.GetString("NewBinding", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewBusinessItem As String
        Get
            Return ResourceManager.GetString("NewBusinessItem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewCalculatedColumn As String
        Get
            Return ResourceManager.GetString("NewCalculatedColumn", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewCalculatedItem As String
        Get
            Return ResourceManager.GetString("NewCalculatedItem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewCatalog As String
        Get
            Return ResourceManager.GetString("NewCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewColumn As String
        Get
            Return ResourceManager.GetString("NewColumn", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewCompanySl As String
        Get
            Return ResourceManager.GetString("NewCompanySl", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewComputerConnection As String
        Get
            Return ResourceManager.GetString("NewComputerConnection", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewConnection As String
        Get
            Return ResourceManager.GetString("NewConnection", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewCube As String
        Get
            Return ResourceManager.GetString("NewCube", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewDocument As String
        Get
            Return ResourceManager.GetString("NewDocument", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewEnvironment As String
        Get
            Return ResourceManager.GetString("NewEnvironment", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewEtlProject As String
        Get
            Return ResourceManager.GetString("NewEtlProject", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewFeminine As String
        Get
            Return ResourceManager.GetString("NewFeminine", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewFilter As String
        Get
            Return ResourceManager.GetString("NewFilter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewFolder As String
        Get
            Return ResourceManager.GetString("NewFolder", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewGroup As String
        Get
            Return ResourceManager.GetString("NewGroup", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewItem As String
        Get
            Return ResourceManager.GetString("NewItem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewJob As String
        Get
            Return ResourceManager.GetString("NewJob", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewPage As String
        Get
            Return ResourceManager.GetString("NewPage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewParameter As String
        Get
            Return ResourceManager.GetString("NewParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewProject As String
        Get
            Return ResourceManager.GetString("NewProject", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewQuery As String
        Get
            Return ResourceManager.GetString("NewQuery", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewReport As String
        Get
            Return ResourceManager.GetString("NewReport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewSheet As String
        Get
            Return ResourceManager.GetString("NewSheet", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewSite As String
        Get
            Return ResourceManager.GetString("NewSite", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewSnowflake As String
        Get
            Return ResourceManager.GetString("NewSnowflake", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewSqlAction As String
        Get
            Return ResourceManager.GetString("NewSqlAction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NewUser As String
        Get
            Return ResourceManager.GetString("NewUser", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Nicaragua As String
        Get
            Return ResourceManager.GetString("Nicaragua", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoActionHasBeenImplementedForNodeOfTypeParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("NoActionHasBeenImplementedForNodeOfTypeParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoBackupFoundInIndicatedLocationParameterBetweenParentheses As String
        Get
            Return ResourceManager.GetString("NoBackupFoundInIndicatedLocationParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoCatalogFoundOnTheSpecifiedRoute As String
        Get
            Return ResourceManager.GetString("NoCatalogFoundOnTheSpecifiedRoute", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoCatalogOrReportWithGuidParameterBetweenQuotesHasBeenFound As String
        Get
            Return ResourceManager.GetString("NoCatalogOrReportWithGuidParameterBetweenQuotesHasBeenFound", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoChangesDetected As String
        Get
            Return ResourceManager.GetString("NoChangesDetected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoChangesDetectedInTableParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("NoChangesDetectedInTableParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoDataBaseConectionEstablished As String
        Get
            Return ResourceManager.GetString("NoDataBaseConectionEstablished", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoItemWithIdParameterBetweenQuotesHasBeenFound As String
        Get
            Return ResourceManager.GetString("NoItemWithIdParameterBetweenQuotesHasBeenFound", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property None As String
        Get
            Return ResourceManager.GetString("None", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoObjectInCatalogUsesTheParameterParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("NoObjectInCatalogUsesTheParameterParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoProjectExistsInTheSelectedPathAskCreateItNow As String
        Get
            Return ResourceManager.GetString("NoProjectExistsInTheSelectedPathAskCreateItNow", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Norse As String
        Get
            Return ResourceManager.GetString("Norse", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoRulesFoundForThisUser As String
        Get
            Return ResourceManager.GetString("NoRulesFoundForThisUser", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Norway As String
        Get
            Return ResourceManager.GetString("Norway", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoServersHaveBeenRegistered As String
        Get
            Return ResourceManager.GetString("NoServersHaveBeenRegistered", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoTableNamedParameterBetweenQuotesHasBeenFoundInTheDatabase As String
        Get
            Return ResourceManager.GetString("NoTableNamedParameterBetweenQuotesHasBeenFoundInTheDatabase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotAGitRepositoryColonParameter As String
        Get
            Return ResourceManager.GetString("NotAGitRepositoryColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotAllowedValueInParameter As String
        Get
            Return ResourceManager.GetString("NotAllowedValueInParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotAllTestsHaveBeenPassed As String
        Get
            Return ResourceManager.GetString("NotAllTestsHaveBeenPassed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotANugetPackageParameterBetweenParentheses As String
        Get
            Return ResourceManager.GetString("NotANugetPackageParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotAvailable As String
        Get
            Return ResourceManager.GetString("NotAvailable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotContains As String
        Get
            Return ResourceManager.GetString("NotContains", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotCreated As String
        Get
            Return ResourceManager.GetString("NotCreated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotDetected As String
        Get
            Return ResourceManager.GetString("NotDetected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotEndsWith As String
        Get
            Return ResourceManager.GetString("NotEndsWith", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotExistsColonParameter As String
        Get
            Return ResourceManager.GetString("NotExistsColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotImplementedFormat As String
        Get
            Return ResourceManager.GetString("NotImplementedFormat", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotImplementedPanelType As String
        Get
            Return ResourceManager.GetString("NotImplementedPanelType", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotInSubquery As String
        Get
            Return ResourceManager.GetString("NotInSubquery", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotKnownNamespaceParameterBetweenQuotes As String
        Get
            Return ResourceManager.GetString("NotKnownNamespaceParameterBetweenQuotes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotLikePattern As String
        Get
            Return ResourceManager.GetString("NotLikePattern", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotNeededToDeleteFileBecauseNotExistsColonParameter As String
        Get
            Return ResourceManager.GetString("NotNeededToDeleteFileBecauseNotExistsColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotStartsWith As String
        Get
            Return ResourceManager.GetString("NotStartsWith", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotSupportedResponseParameterBetweenParentheses As String
        Get
            Return ResourceManager.GetString("NotSupportedResponseParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NotValidXMLFileParameterBetweenParenthesesColonParameter As String
        Get
            Return ResourceManager.GetString("NotValidXMLFileParameterBetweenParenthesesColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoUserOrGroupHasBeenSelected As String
        Get
            Return ResourceManager.GetString("NoUserOrGroupHasBeenSelected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NuevoCombinedAndOrFilter As String
        Get
            Return ResourceManager.GetString("NuevoCombinedAndOrFilter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NugetPackageColonParameter As String
        Get
            Return ResourceManager.GetString("NugetPackageColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NugetSpecDoesNotHaveTheExpectedFormat As String
        Get
            Return ResourceManager.GetString("NugetSpecDoesNotHaveTheExpectedFormat", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullActionsToExecuteExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullActionsToExecuteExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullConditionExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullConditionExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullSydadexSqlCodeToExecuteExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullSydadexSqlCodeToExecuteExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullDataVariablesExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullDataVariablesExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullForEachActionsExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullForEachActionsExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullForEachItemsExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullForEachItemsExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullProfileOrBadlyDefined As String
        Get
            Return ResourceManager.GetString("NullProfileOrBadlyDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullQueryParameterExceptionMessage As String
        Get
            Return ResourceManager.GetString("NullQueryParameterExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NullValueLowerCase As String
        Get
            Return ResourceManager.GetString("NullValueLowerCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Number As String
        Get
            Return ResourceManager.GetString("Number", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NumberOfColorsColon As String
        Get
            Return ResourceManager.GetString("NumberOfColorsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NumberOfParameter As String
        Get
            Return ResourceManager.GetString("NumberOfParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NumberOfRecordsColon As String
        Get
            Return ResourceManager.GetString("NumberOfRecordsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NumberOfScalesColon As String
        Get
            Return ResourceManager.GetString("NumberOfScalesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Numerical As String
        Get
            Return ResourceManager.GetString("Numerical", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ObjectForTheListOfValues As String
        Get
            Return ResourceManager.GetString("ObjectForTheListOfValues", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ObjectNameInParameter As String
        Get
            Return ResourceManager.GetString("ObjectNameInParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Objects As String
        Get
            Return ResourceManager.GetString("Objects", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ObjectsUsingParameter As String
        Get
            Return ResourceManager.GetString("ObjectsUsingParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Obsolete As String
        Get
            Return ResourceManager.GetString("Obsolete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ObtainDataParameterBetweenParentheses As String
        Get
            Return ResourceManager.GetString("ObtainDataParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OderColumnsColon As String
        Get
            Return ResourceManager.GetString("OderColumnsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OldBackupDeletedColonParameter As String
        Get
            Return ResourceManager.GetString("OldBackupDeletedColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OnSydadexBusinessIntelligencePageWillFindInformationAboutTheCompanyAndOurProducts As String
        Get
            Return ResourceManager.GetString("OnSydadexBusinessIntelligencePageWillFindInformationAboutTheCompanyAndOurProducts", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OneColumn As String
        Get
            Return ResourceManager.GetString("OneColumn", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OneRow As String
        Get
            Return ResourceManager.GetString("OneRow", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OnlyPaginaViewItemAndPaginaViewGroupItemAreAllowed As String
        Get
            Return ResourceManager.GetString("OnlyPaginaViewItemAndPaginaViewGroupItemAreAllowed", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Open As String
        Get
            Return ResourceManager.GetString("Open", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenAllSubfolder As String
        Get
            Return ResourceManager.GetString("OpenAllSubfolder", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenBrowser As String
        Get
            Return ResourceManager.GetString("OpenBrowser", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenCatalog As String
        Get
            Return ResourceManager.GetString("OpenCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenElipsis As String
        Get
            Return ResourceManager.GetString("OpenElipsis", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenFileLocation As String
        Get
            Return ResourceManager.GetString("OpenFileLocation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenInJobEditor As String
        Get
            Return ResourceManager.GetString("OpenInJobEditor", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenLocation As String
        Get
            Return ResourceManager.GetString("OpenLocation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenProject As String
        Get
            Return ResourceManager.GetString("OpenProject", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenReport As String
        Get
            Return ResourceManager.GetString("OpenReport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OpenWindowsTaskScheduler As String
        Get
            Return ResourceManager.GetString("OpenWindowsTaskScheduler", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OperatingSystemColonParameter As String
        Get
            Return ResourceManager.GetString("OperatingSystemColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Options As String
        Get
            Return ResourceManager.GetString("Options", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OptionsUpperCase As String
        Get
            Return ResourceManager.GetString("OptionsUpperCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OrderByNotLocalized As String
        Get
            Return ResourceManager.GetString("OrderByNotLocalized", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OrganizationColon As String
        Get
            Return ResourceManager.GetString("OrganizationColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OrganizationColonParameter As String
        Get
            Return ResourceManager.GetString("OrganizationColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OrientationColon As String
        Get
            Return ResourceManager.GetString("OrientationColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OriginalNameColon As String
        Get
            Return ResourceManager.GetString("OriginalNameColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OrLowerCase As String
        Get
            Return ResourceManager.GetString("OrLowerCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Others As String
        Get
            Return ResourceManager.GetString("Others", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OtherwiseACopyOfTheDocumentWillBeCreated As String
        Get
            Return ResourceManager.GetString("OtherwiseACopyOfTheDocumentWillBeCreated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OutOfTheList As String
        Get
            Return ResourceManager.GetString("OutOfTheList", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OutputFolderNotSpecifiedParameterBetweenParentheses As String
        Get
            Return ResourceManager.GetString("OutputFolderNotSpecifiedParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OwnerColon As String
        Get
            Return ResourceManager.GetString("OwnerColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PageConfig As String
        Get
            Return ResourceManager.GetString("PageConfig", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PageParameterBetweenParenthesesColonParameterXParameterPx As String
        Get
            Return ResourceManager.GetString("PageParameterBetweenParenthesesColonParameterXParameterPx", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Pages As String
        Get
            Return ResourceManager.GetString("Pages", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PageToGenerateNotSpecifiedParameter As String
        Get
            Return ResourceManager.GetString("PageToGenerateNotSpecifiedParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Panama As String
        Get
            Return ResourceManager.GetString("Panama", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PanelParameter As String
        Get
            Return ResourceManager.GetString("PanelParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PanelProperties As String
        Get
            Return ResourceManager.GetString("PanelProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Paraguay As String
        Get
            Return ResourceManager.GetString("Paraguay", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Parameter As String
        Get
            Return ResourceManager.GetString("Parameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterAccumulated As String
        Get
            Return ResourceManager.GetString("ParameterAccumulated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterAlreadyExistsAskWantReplaceIt As String
        Get
            Return ResourceManager.GetString("ParameterAlreadyExistsAskWantReplaceIt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterAndParameter As String
        Get
            Return ResourceManager.GetString("ParameterAndParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterAskWantToSelectANewPath As String
        Get
            Return ResourceManager.GetString("ParameterAskWantToSelectANewPath", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterBetweenQuotesColonParameterTimesRead As String
        Get
            Return ResourceManager.GetString("ParameterBetweenQuotesColonParameterTimesRead", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterBetweenQuotesDeletesSuccessfully As String
        Get
            Return ResourceManager.GetString("ParameterBetweenQuotesDeletesSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterBetweenQuotesSuccessfullyVerified As String
        Get
            Return ResourceManager.GetString("ParameterBetweenQuotesSuccessfullyVerified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterBetweenSquareBracketsNotAResourceFolder As String
        Get
            Return ResourceManager.GetString("ParameterBetweenSquareBracketsNotAResourceFolder", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterColon As String
        Get
            Return ResourceManager.GetString("ParameterColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterColumns As String
        Get
            Return ResourceManager.GetString("ParameterColumns", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterCorrectlyExecuted As String
        Get
            Return ResourceManager.GetString("ParameterCorrectlyExecuted", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterCount As String
        Get
            Return ResourceManager.GetString("ParameterCount", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterDifferentCombinationsHaveBeenFound As String
        Get
            Return ResourceManager.GetString("ParameterDifferentCombinationsHaveBeenFound", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterDocumentsCouldNotSave As String
        Get
            Return ResourceManager.GetString("ParameterDocumentsCouldNotSave", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterDocumentsSavedCorrectly As String
        Get
            Return ResourceManager.GetString("ParameterDocumentsSavedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterEmpty As String
        Get
            Return ResourceManager.GetString("ParameterEmpty", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterFiles As String
        Get
            Return ResourceManager.GetString("ParameterFiles", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterFilteredByParameter As String
        Get
            Return ResourceManager.GetString("ParameterFilteredByParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterHasBeenAccessedSuccessfully As String
        Get
            Return ResourceManager.GetString("ParameterHasBeenAccessedSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterIsNotDocumented As String
        Get
            Return ResourceManager.GetString("ParameterIsNotDocumented", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterIsUpdated As String
        Get
            Return ResourceManager.GetString("ParameterIsUpdated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterizableBusinessItem As String
        Get
            Return ResourceManager.GetString("ParameterizableBusinessItem", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterLoadedAssembliesParenthesesParameterMb As String
        Get
            Return ResourceManager.GetString("ParameterLoadedAssembliesParenthesesParameterMb", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterMessagesWillBeEnqueueToFillTheQueue As String
        Get
            Return ResourceManager.GetString("ParameterMessagesWillBeEnqueueToFillTheQueue", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterNameWithSpacesExceptionMessage As String
        Get
            Return ResourceManager.GetString("ParameterNameWithSpacesExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterNotDefined As String
        Get
            Return ResourceManager.GetString("ParameterNotDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterParenthesesLineParameter As String
        Get
            Return ResourceManager.GetString("ParameterParenthesesLineParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterPerhapsBeingUsedByAnotherProgram As String
        Get
            Return ResourceManager.GetString("ParameterPerhapsBeingUsedByAnotherProgram", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterPerhapsHasBeenMoverOrDeleted As String
        Get
            Return ResourceManager.GetString("ParameterPerhapsHasBeenMoverOrDeleted", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterReadMessages As String
        Get
            Return ResourceManager.GetString("ParameterReadMessages", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterReadonlyBetweenSquareBrackets As String
        Get
            Return ResourceManager.GetString("ParameterReadonlyBetweenSquareBrackets", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterRecordsAffected As String
        Get
            Return ResourceManager.GetString("ParameterRecordsAffected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterRows As String
        Get
            Return ResourceManager.GetString("ParameterRows", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterRowsRead As String
        Get
            Return ResourceManager.GetString("ParameterRowsRead", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Parameters As String
        Get
            Return ResourceManager.GetString("Parameters", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterVisible As String
        Get
            Return ResourceManager.GetString("ParameterVisible", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterVisibles As String
        Get
            Return ResourceManager.GetString("ParameterVisibles", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterWarningColonNoViewModelsConstructorRegisteredForCollectionTypeParameter As String
        Get
            Return ResourceManager.GetString("ParameterWarningColonNoViewModelsConstructorRegisteredForCollectionTypeParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterWillBeUpdatedAutomaticallyWhenNeedIt As String
        Get
            Return ResourceManager.GetString("ParameterWillBeUpdatedAutomaticallyWhenNeedIt", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParameterWillNotUpdateAutomatically As String
        Get
            Return ResourceManager.GetString("ParameterWillNotUpdateAutomatically", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesNoneSelected As String
        Get
            Return ResourceManager.GetString("ParenthesesNoneSelected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesParameterMs As String
        Get
            Return ResourceManager.GetString("ParenthesesParameterMs", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesRestOfEurope As String
        Get
            Return ResourceManager.GetString("ParenthesesRestOfEurope", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesRestOfLatinAmerica As String
        Get
            Return ResourceManager.GetString("ParenthesesRestOfLatinAmerica", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesRestOfTheWorld As String
        Get
            Return ResourceManager.GetString("ParenthesesRestOfTheWorld", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ParenthesesWithoutProxy As String
        Get
            Return ResourceManager.GetString("ParenthesesWithoutProxy", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PassAllToQuery As String
        Get
            Return ResourceManager.GetString("PassAllToQuery", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PassToFormula As String
        Get
            Return ResourceManager.GetString("PassToFormula", resourceCulture)
        End Get
    End Property

End Class
End Namespace
