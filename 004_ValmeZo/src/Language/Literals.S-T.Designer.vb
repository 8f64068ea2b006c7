Namespace Language
Partial Public Class Literals

    Public Shared ReadOnly Property SelectTheVersionToInstall() As String
        Get
            Return ResourceManager.GetString("SelectTheVersionToInstall", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SelectValues() As String
        Get
            Return ResourceManager.GetString("SelectValues", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SelectYourCountry() As String
        Get
            Return ResourceManager.GetString("SelectYourCountry", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SemiCircular() As String
        Get
            Return ResourceManager.GetString("SemiCircular", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SendByEmail() As String
        Get
            Return ResourceManager.GetString("SendByEmail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SendEmail() As String
        Get
            Return ResourceManager.GetString("SendEmail", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SendEmailParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SendEmailParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SenderEmailBetweenParenthesesColon() As String
        Get
            Return ResourceManager.GetString("SenderEmailBetweenParenthesesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SenderNameBetweenParenthesesColon() As String
        Get
            Return ResourceManager.GetString("SenderNameBetweenParenthesesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Serie() As String
        Get
            Return ResourceManager.GetString("Serie", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SerieCodeColon() As String
        Get
            Return ResourceManager.GetString("SerieCodeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SerieColon() As String
        Get
            Return ResourceManager.GetString("SerieColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Series() As String
        Get
            Return ResourceManager.GetString("Series", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SerieType() As String
        Get
            Return ResourceManager.GetString("SerieType", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Server() As String
        Get
            Return ResourceManager.GetString("Server", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerBackupParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("ServerBackupParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerColon() As String
        Get
            Return ResourceManager.GetString("ServerColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerExplorer() As String
        Get
            Return ResourceManager.GetString("ServerExplorer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerFolderParenthesesIisApplicationColon() As String
        Get
            Return ResourceManager.GetString("ServerFolderParenthesesIisApplicationColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerForLocalCubes() As String
        Get
            Return ResourceManager.GetString("ServerForLocalCubes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerInformation() As String
        Get
            Return ResourceManager.GetString("ServerInformation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerNameColon() As String
        Get
            Return ResourceManager.GetString("ServerNameColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerTypeColon() As String
        Get
            Return ResourceManager.GetString("ServerTypeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerUrlColon() As String
        Get
            Return ResourceManager.GetString("ServerUrlColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServerUrlNotSpecified() As String
        Get
            Return ResourceManager.GetString("ServerUrlNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServiceTypeColon() As String
        Get
            Return ResourceManager.GetString("ServiceTypeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SessionInformation() As String
        Get
            Return ResourceManager.GetString("SessionInformation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SetParameter() As String
        Get
            Return ResourceManager.GetString("SetParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SetVersionColonFromParameterToParameterParenthesesInParameterProjects() As String
        Get
            Return ResourceManager.GetString("SetVersionColonFromParameterToParameterParenthesesInParameterProjects", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SetVersionParameterParenthesesParameterProjects() As String
        Get
            Return ResourceManager.GetString("SetVersionParameterParenthesesParameterProjects", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SetVersionVersionUpperCasseBetweenSquareBracketsParenthesesParameterProjects() As String
        Get
            Return ResourceManager.GetString("SetVersionVersionUpperCasseBetweenSquareBracketsParenthesesParameterProjects", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Sheet() As String
        Get
            Return ResourceManager.GetString("Sheet", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SheetParameter() As String
        Get
            Return ResourceManager.GetString("SheetParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SheetParameterBetweenQuotesCreatedCorrectly() As String
        Get
            Return ResourceManager.GetString("SheetParameterBetweenQuotesCreatedCorrectly", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SheetParameterBetweenQuotesCreatedWithTheFollowingErrorsColonParameter() As String
        Get
            Return ResourceManager.GetString("SheetParameterBetweenQuotesCreatedWithTheFollowingErrorsColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SheetProperties() As String
        Get
            Return ResourceManager.GetString("SheetProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Show() As String
        Get
            Return ResourceManager.GetString("Show", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowAll() As String
        Get
            Return ResourceManager.GetString("ShowAll", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowAllRows() As String
        Get
            Return ResourceManager.GetString("ShowAllRows", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowAllRowsParenthesesShowAllRecordsEvenThoseWithoutData() As String
        Get
            Return ResourceManager.GetString("ShowAllRowsParenthesesShowAllRecordsEvenThoseWithoutData", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowCallFlowOfTheMainProcedures() As String
        Get
            Return ResourceManager.GetString("ShowCallFlowOfTheMainProcedures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowCatalogDocumentation() As String
        Get
            Return ResourceManager.GetString("ShowCatalogDocumentation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowColumnHeaders() As String
        Get
            Return ResourceManager.GetString("ShowColumnHeaders", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowColumnSelector() As String
        Get
            Return ResourceManager.GetString("ShowColumnSelector", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowColumnSubtotals() As String
        Get
            Return ResourceManager.GetString("ShowColumnSubtotals", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowColumnTotals() As String
        Get
            Return ResourceManager.GetString("ShowColumnTotals", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowContent() As String
        Get
            Return ResourceManager.GetString("ShowContent", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowCoordinates() As String
        Get
            Return ResourceManager.GetString("ShowCoordinates", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowData() As String
        Get
            Return ResourceManager.GetString("ShowData", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowDetailedError() As String
        Get
            Return ResourceManager.GetString("ShowDetailedError", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowDetails() As String
        Get
            Return ResourceManager.GetString("ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowDiagram() As String
        Get
            Return ResourceManager.GetString("ShowDiagram", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowDocument() As String
        Get
            Return ResourceManager.GetString("ShowDocument", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowDocumentation() As String
        Get
            Return ResourceManager.GetString("ShowDocumentation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowError() As String
        Get
            Return ResourceManager.GetString("ShowError", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowExecutionLog() As String
        Get
            Return ResourceManager.GetString("ShowExecutionLog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowFilters() As String
        Get
            Return ResourceManager.GetString("ShowFilters", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowGrouping() As String
        Get
            Return ResourceManager.GetString("ShowGrouping", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowGroups() As String
        Get
            Return ResourceManager.GetString("ShowGroups", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowHorizontalLines() As String
        Get
            Return ResourceManager.GetString("ShowHorizontalLines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowHundred() As String
        Get
            Return ResourceManager.GetString("ShowHundred", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowingMainWindow() As String
        Get
            Return ResourceManager.GetString("ShowingMainWindow", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowingPartialResults() As String
        Get
            Return ResourceManager.GetString("ShowingPartialResults", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowLabels() As String
        Get
            Return ResourceManager.GetString("ShowLabels", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowLegend() As String
        Get
            Return ResourceManager.GetString("ShowLegend", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowLoadsButton() As String
        Get
            Return ResourceManager.GetString("ShowLoadsButton", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowLog() As String
        Get
            Return ResourceManager.GetString("ShowLog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowNavigationControls() As String
        Get
            Return ResourceManager.GetString("ShowNavigationControls", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowPoints() As String
        Get
            Return ResourceManager.GetString("ShowPoints", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowPositionLines() As String
        Get
            Return ResourceManager.GetString("ShowPositionLines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowProcedureList() As String
        Get
            Return ResourceManager.GetString("ShowProcedureList", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowProjectFiles() As String
        Get
            Return ResourceManager.GetString("ShowProjectFiles", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowReport() As String
        Get
            Return ResourceManager.GetString("ShowReport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowRowHeaders() As String
        Get
            Return ResourceManager.GetString("ShowRowHeaders", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowRowSubtotals() As String
        Get
            Return ResourceManager.GetString("ShowRowSubtotals", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowRowTotals() As String
        Get
            Return ResourceManager.GetString("ShowRowTotals", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowScale() As String
        Get
            Return ResourceManager.GetString("ShowScale", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowSearchBox() As String
        Get
            Return ResourceManager.GetString("ShowSearchBox", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowSheets() As String
        Get
            Return ResourceManager.GetString("ShowSheets", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowSql() As String
        Get
            Return ResourceManager.GetString("ShowSql", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowSummations() As String
        Get
            Return ResourceManager.GetString("ShowSummations", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowTextInSeparateWindowWhenDoubleClicking() As String
        Get
            Return ResourceManager.GetString("ShowTextInSeparateWindowWhenDoubleClicking", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowValues() As String
        Get
            Return ResourceManager.GetString("ShowValues", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowValuesParenthesesOnlyHundredRows() As String
        Get
            Return ResourceManager.GetString("ShowValuesParenthesesOnlyHundredRows", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowVerificationErrors() As String
        Get
            Return ResourceManager.GetString("ShowVerificationErrors", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowVerificationStatement() As String
        Get
            Return ResourceManager.GetString("ShowVerificationStatement", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowVerticalLines() As String
        Get
            Return ResourceManager.GetString("ShowVerticalLines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowWarnings() As String
        Get
            Return ResourceManager.GetString("ShowWarnings", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ShowXmlDefinition() As String
        Get
            Return ResourceManager.GetString("ShowXmlDefinition", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SierraLeone() As String
        Get
            Return ResourceManager.GetString("SierraLeone", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SimpleSelection() As String
        Get
            Return ResourceManager.GetString("SimpleSelection", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SingleDate() As String
        Get
            Return ResourceManager.GetString("SingleDate", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SiteProperties() As String
        Get
            Return ResourceManager.GetString("SiteProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SizeProportionalToTheIndicator() As String
        Get
            Return ResourceManager.GetString("SizeProportionalToTheIndicator", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SmtpAccount() As String
        Get
            Return ResourceManager.GetString("SmtpAccount", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SmtpServerColon() As String
        Get
            Return ResourceManager.GetString("SmtpServerColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Snowflakes() As String
        Get
            Return ResourceManager.GetString("Snowflakes", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SnowflakesColon() As String
        Get
            Return ResourceManager.GetString("SnowflakesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SomeBusinessItemIsNotValidUseFunctionalityVerifyBusinessItemsToLearnMoreDetails() As String
        Get
            Return ResourceManager.GetString("SomeBusinessItemIsNotValidUseFunctionalityVerifyBusinessItemsToLearnMoreDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SomeJoinHasVerificationProblems() As String
        Get
            Return ResourceManager.GetString("SomeJoinHasVerificationProblems", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SomeNestedObjectContainsErrors() As String
        Get
            Return ResourceManager.GetString("SomeNestedObjectContainsErrors", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SomethingIsNotRightParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SomethingIsNotRightParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SomethingWentWrongParameterBetweenParenthesesParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SomethingWentWrongParameterBetweenParenthesesParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Sort() As String
        Get
            Return ResourceManager.GetString("Sort", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortBy() As String
        Get
            Return ResourceManager.GetString("SortBy", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortFieldsColon() As String
        Get
            Return ResourceManager.GetString("SortFieldsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortingFieldColon() As String
        Get
            Return ResourceManager.GetString("SortingFieldColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortListOfValuesByFieldColon() As String
        Get
            Return ResourceManager.GetString("SortListOfValuesByFieldColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortModeColon() As String
        Get
            Return ResourceManager.GetString("SortModeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SortResult() As String
        Get
            Return ResourceManager.GetString("SortResult", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceCatalogOfCubeNotSet() As String
        Get
            Return ResourceManager.GetString("SourceCatalogOfCubeNotSet", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceDirectoryMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("SourceDirectoryMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceDirectoryNotSpecified() As String
        Get
            Return ResourceManager.GetString("SourceDirectoryNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceFolderCannotBeInsideDestinationFolder() As String
        Get
            Return ResourceManager.GetString("SourceFolderCannotBeInsideDestinationFolder", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Sources() As String
        Get
            Return ResourceManager.GetString("Sources", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceTableColonParameter() As String
        Get
            Return ResourceManager.GetString("SourceTableColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SourceTableNameColon() As String
        Get
            Return ResourceManager.GetString("SourceTableNameColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SouthAfrica() As String
        Get
            Return ResourceManager.GetString("SouthAfrica", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Spain() As String
        Get
            Return ResourceManager.GetString("Spain", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Spanish() As String
        Get
            Return ResourceManager.GetString("Spanish", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SplashCreated() As String
        Get
            Return ResourceManager.GetString("SplashCreated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SplashScreenClosedParenthesesAfterParameterMs() As String
        Get
            Return ResourceManager.GetString("SplashScreenClosedParenthesesAfterParameterMs", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Spline() As String
        Get
            Return ResourceManager.GetString("Spline", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SplineArea() As String
        Get
            Return ResourceManager.GetString("SplineArea", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SplineAreas() As String
        Get
            Return ResourceManager.GetString("SplineAreas", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Splines() As String
        Get
            Return ResourceManager.GetString("Splines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlAuthentication() As String
        Get
            Return ResourceManager.GetString("SqlAuthentication", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlDialectColon() As String
        Get
            Return ResourceManager.GetString("SqlDialectColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlEditor() As String
        Get
            Return ResourceManager.GetString("SqlEditor", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlFiles() As String
        Get
            Return ResourceManager.GetString("SqlFiles", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlQueryEditor() As String
        Get
            Return ResourceManager.GetString("SqlQueryEditor", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlServer() As String
        Get
            Return ResourceManager.GetString("SqlServer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SqlServerColonParameterParameterBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SqlServerColonParameterParameterBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StackedAreas() As String
        Get
            Return ResourceManager.GetString("StackedAreas", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StackedBars() As String
        Get
            Return ResourceManager.GetString("StackedBars", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Start() As String
        Get
            Return ResourceManager.GetString("Start", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartAndEnd() As String
        Get
            Return ResourceManager.GetString("StartAndEnd", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartQuanoRexWhenOpeningMicrosoftExcel() As String
        Get
            Return ResourceManager.GetString("StartQuanoRexWhenOpeningMicrosoftExcel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartDate() As String
        Get
            Return ResourceManager.GetString("StartDate", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartDateColon() As String
        Get
            Return ResourceManager.GetString("StartDateColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartDocumentColon() As String
        Get
            Return ResourceManager.GetString("StartDocumentColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartProcess() As String
        Get
            Return ResourceManager.GetString("StartProcess", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartsWith() As String
        Get
            Return ResourceManager.GetString("StartsWith", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StartTimeColon() As String
        Get
            Return ResourceManager.GetString("StartTimeColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Startup() As String
        Get
            Return ResourceManager.GetString("Startup", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Statistics() As String
        Get
            Return ResourceManager.GetString("Statistics", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StatisticsOfTheResult() As String
        Get
            Return ResourceManager.GetString("StatisticsOfTheResult", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Status() As String
        Get
            Return ResourceManager.GetString("Status", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StepArea() As String
        Get
            Return ResourceManager.GetString("StepArea", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StepAreas() As String
        Get
            Return ResourceManager.GetString("StepAreas", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StepLine() As String
        Get
            Return ResourceManager.GetString("StepLine", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StepLines() As String
        Get
            Return ResourceManager.GetString("StepLines", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Stock() As String
        Get
            Return ResourceManager.GetString("Stock", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StockChartsNeedOneDimensionAndThreeOrFourIndicators() As String
        Get
            Return ResourceManager.GetString("StockChartsNeedOneDimensionAndThreeOrFourIndicators", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Strategy() As String
        Get
            Return ResourceManager.GetString("Strategy", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Style() As String
        Get
            Return ResourceManager.GetString("Style", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StyleColon() As String
        Get
            Return ResourceManager.GetString("StyleColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SubjectColon() As String
        Get
            Return ResourceManager.GetString("SubjectColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SubqueryBetweenParentheses() As String
        Get
            Return ResourceManager.GetString("SubqueryBetweenParentheses", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Substitutions() As String
        Get
            Return ResourceManager.GetString("Substitutions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Sum() As String
        Get
            Return ResourceManager.GetString("Sum", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SummaryColon() As String
        Get
            Return ResourceManager.GetString("SummaryColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Support() As String
        Get
            Return ResourceManager.GetString("Support", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SupportCommunity() As String
        Get
            Return ResourceManager.GetString("SupportCommunity", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SupportsNullsColonParameter() As String
        Get
            Return ResourceManager.GetString("SupportsNullsColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Sweden() As String
        Get
            Return ResourceManager.GetString("Sweden", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Switzerland() As String
        Get
            Return ResourceManager.GetString("Switzerland", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SyntaxCorrect() As String
        Get
            Return ResourceManager.GetString("SyntaxCorrect", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SystemInformation() As String
        Get
            Return ResourceManager.GetString("SystemInformation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SystemLanguage() As String
        Get
            Return ResourceManager.GetString("SystemLanguage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Table() As String
        Get
            Return ResourceManager.GetString("Table", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableColon() As String
        Get
            Return ResourceManager.GetString("TableColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableColonParameterDotParameter() As String
        Get
            Return ResourceManager.GetString("TableColonParameterDotParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableContentIsNotTableColumnExceptionMessage() As String
        Get
            Return ResourceManager.GetString("TableContentIsNotTableColumnExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableFieldsColon() As String
        Get
            Return ResourceManager.GetString("TableFieldsColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableOfContents() As String
        Get
            Return ResourceManager.GetString("TableOfContents", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableOneParenthesesDetailTable() As String
        Get
            Return ResourceManager.GetString("TableOneParenthesesDetailTable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableProperties() As String
        Get
            Return ResourceManager.GetString("TableProperties", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableRowContentIsNotTableColumnExceptionMessage() As String
        Get
            Return ResourceManager.GetString("TableRowContentIsNotTableColumnExceptionMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Tables() As String
        Get
            Return ResourceManager.GetString("Tables", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TablesBetweenQuotesPropertyMustBeDefined() As String
        Get
            Return ResourceManager.GetString("TablesBetweenQuotesPropertyMustBeDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TablesColon() As String
        Get
            Return ResourceManager.GetString("TablesColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TablesStructuresNotSupported() As String
        Get
            Return ResourceManager.GetString("TablesStructuresNotSupported", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TablesToLoadNotSpecified() As String
        Get
            Return ResourceManager.GetString("TablesToLoadNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableStructureIsUnknown() As String
        Get
            Return ResourceManager.GetString("TableStructureIsUnknown", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableTwoParenthesesDimensionTable() As String
        Get
            Return ResourceManager.GetString("TableTwoParenthesesDimensionTable", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TableValues() As String
        Get
            Return ResourceManager.GetString("TableValues", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TargetSchemaNotSpecified() As String
        Get
            Return ResourceManager.GetString("TargetSchemaNotSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskManager() As String
        Get
            Return ResourceManager.GetString("TaskManager", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskScheduler() As String
        Get
            Return ResourceManager.GetString("TaskScheduler", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TemporaryParameter() As String
        Get
            Return ResourceManager.GetString("TemporaryParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestCatalog() As String
        Get
            Return ResourceManager.GetString("TestCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestConnectionUnassignedDataSourceMessage() As String
        Get
            Return ResourceManager.GetString("TestConnectionUnassignedDataSourceMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestingSmtpServer() As String
        Get
            Return ResourceManager.GetString("TestingSmtpServer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestServer() As String
        Get
            Return ResourceManager.GetString("TestServer", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestsResults() As String
        Get
            Return ResourceManager.GetString("TestsResults", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestsSmtpAccountWrongCredentialsMessage() As String
        Get
            Return ResourceManager.GetString("TestsSmtpAccountWrongCredentialsMessage", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TestText() As String
        Get
            Return ResourceManager.GetString("TestText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Text() As String
        Get
            Return ResourceManager.GetString("Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextColon() As String
        Get
            Return ResourceManager.GetString("TextColon", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextFile() As String
        Get
            Return ResourceManager.GetString("TextFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextWithoutFormat() As String
        Get
            Return ResourceManager.GetString("TextWithoutFormat", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property That() As String
        Get
            Return ResourceManager.GetString("That", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ThatNot() As String
        Get
            Return ResourceManager.GetString("ThatNot", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheActionNameMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheActionNameMustBeSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheApplicationIsUpdated() As String
        Get
            Return ResourceManager.GetString("TheApplicationIsUpdated", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheAssemblyNameCannotContainSpacesNorDots() As String
        Get
            Return ResourceManager.GetString("TheAssemblyNameCannotContainSpacesNorDots", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheAssemblyNameMustNotContainSpacesOrDots() As String
        Get
            Return ResourceManager.GetString("TheAssemblyNameMustNotContainSpacesOrDots", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheAttributeToLinkParameterWithTheMapHasNotBeenSpecifiedInTheCatalog() As String
        Get
            Return ResourceManager.GetString("TheAttributeToLinkParameterWithTheMapHasNotBeenSpecifiedInTheCatalog", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBackupHasBeenCompressedColonParameter() As String
        Get
            Return ResourceManager.GetString("TheBackupHasBeenCompressedColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBackUpHasBeenCreatedColonParameter() As String
        Get
            Return ResourceManager.GetString("TheBackUpHasBeenCreatedColonParameter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBusinessItemLowerCase() As String
        Get
            Return ResourceManager.GetString("TheBusinessItemLowerCase", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBusinessItemNameParameterBetweenQuotesIsNotValid() As String
        Get
            Return ResourceManager.GetString("TheBusinessItemNameParameterBetweenQuotesIsNotValid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBusinessItemParameterBetweenQuotesHasARepeatedGuid() As String
        Get
            Return ResourceManager.GetString("TheBusinessItemParameterBetweenQuotesHasARepeatedGuid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBusinessItemParameterBetweenQuotesIsNotDocumented() As String
        Get
            Return ResourceManager.GetString("TheBusinessItemParameterBetweenQuotesIsNotDocumented", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheBusinessItemsHaveBeenCheckedSuccessfully() As String
        Get
            Return ResourceManager.GetString("TheBusinessItemsHaveBeenCheckedSuccessfully", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCalendarIdHasNotBeenDefined() As String
        Get
            Return ResourceManager.GetString("TheCalendarIdHasNotBeenDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCalendarNeedsADateDimension() As String
        Get
            Return ResourceManager.GetString("TheCalendarNeedsADateDimension", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCalendarRequiresAnyDataToShowInAdditionToTheDate() As String
        Get
            Return ResourceManager.GetString("TheCalendarRequiresAnyDataToShowInAdditionToTheDate", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogParameterAndTheReportParameterHaveTheSameGuid() As String
        Get
            Return ResourceManager.GetString("TheCatalogParameterAndTheReportParameterHaveTheSameGuid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogParameterBetweenParenthesesIsBadDefined() As String
        Get
            Return ResourceManager.GetString("TheCatalogParameterBetweenParenthesesIsBadDefined", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogPathCannotBeLeftBlank() As String
        Get
            Return ResourceManager.GetString("TheCatalogPathCannotBeLeftBlank", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCatalogToUseHasNotBeenSpecified() As String
        Get
            Return ResourceManager.GetString("TheCatalogToUseHasNotBeenSpecified", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheCodeSigningCertificateCertificcateNameBetweenParenthesesMustBeSpecified() As String
        Get
            Return ResourceManager.GetString("TheCodeSigningCertificateCertificcateNameBetweenParenthesesMustBeSpecified", resourceCulture)
        End Get
    End Property
End Class
End Namespace
