Namespace Language
Partial Public Class Literals
	
	Public Shared ReadOnly Property HighColon() As String
		Get
			Return ResourceManager.GetString("HighColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HighlightCompatibleObjects() As String
		Get
			Return ResourceManager.GetString("HighlightCompatibleObjects", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property History() As String
		Get
			Return ResourceManager.GetString("History", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HomeUpperCase() As String
		Get
			Return ResourceManager.GetString("HomeUpperCase", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Honduras() As String
		Get
			Return ResourceManager.GetString("Honduras", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Horizontal() As String
		Get
			Return ResourceManager.GetString("Horizontal", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HorizontalPlural() As String
		Get
			Return ResourceManager.GetString("HorizontalPlural", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HtmlFileCreatedSuccessfully() As String
		Get
			Return ResourceManager.GetString("HtmlFileCreatedSuccessfully", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Hyperlink() As String
		Get
			Return ResourceManager.GetString("Hyperlink", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HyperlinkColon() As String
		Get
			Return ResourceManager.GetString("HyperlinkColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HyperlinkModeColon() As String
		Get
			Return ResourceManager.GetString("HyperlinkModeColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property HyphenHyphenServiceUrlColonParameter() As String
		Get
			Return ResourceManager.GetString("HyphenHyphenServiceUrlColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IAlreadyHaveALicense() As String
		Get
			Return ResourceManager.GetString("IAlreadyHaveALicense", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IAlreadyHaveALicenseNumber() As String
		Get
			Return ResourceManager.GetString("IAlreadyHaveALicenseNumber", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IconParentheses32x32Colon() As String
		Get
			Return ResourceManager.GetString("IconParentheses32x32Colon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Identification() As String
		Get
			Return ResourceManager.GetString("Identification", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IdFieldForMapColon() As String
		Get
			Return ResourceManager.GetString("IdFieldForMapColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IdOfMap() As String
		Get
			Return ResourceManager.GetString("IdOfMap", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IfAutomaticUpdatesNotWorkYouCanFindInformationInTheFileSquirrelSetupLogBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("IfAutomaticUpdatesNotWorkYouCanFindInformationInTheFileSquirrelSetupLogBetweenQuotes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IfFindErrorsInAnyTranslationHelpUsByWritingUsToInfoSydadexDotNet() As String
		Get
			Return ResourceManager.GetString("IfFindErrorsInAnyTranslationHelpUsByWritingUsToInfoSydadexDotNet", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IfNotHaveValidLicenseNumberCanRequestForFreeAtFollowingAddressColon() As String
		Get
			Return ResourceManager.GetString("IfNotHaveValidLicenseNumberCanRequestForFreeAtFollowingAddressColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IfThereIsAnyIssueWeWouldLikeKnowSoWeCanCorrectItAskHaveAnyQuestionsProblemsOrIssues() As String
		Get
			Return ResourceManager.GetString("IfThereIsAnyIssueWeWouldLikeKnowSoWeCanCorrectItAskHaveAnyQuestionsProblemsOrIssues", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Image() As String
		Get
			Return ResourceManager.GetString("Image", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImageColon() As String
		Get
			Return ResourceManager.GetString("ImageColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImageFiles() As String
		Get
			Return ResourceManager.GetString("ImageFiles", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImageParentheses32x32Colon() As String
		Get
			Return ResourceManager.GetString("ImageParentheses32x32Colon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Implementation() As String
		Get
			Return ResourceManager.GetString("Implementation", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementFlow() As String
		Get
			Return ResourceManager.GetString("ImplementFlow", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementFlowAndExecute() As String
		Get
			Return ResourceManager.GetString("ImplementFlowAndExecute", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementMainProcedure() As String
		Get
			Return ResourceManager.GetString("ImplementMainProcedure", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementMainProcedureAndExecute() As String
		Get
			Return ResourceManager.GetString("ImplementMainProcedureAndExecute", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementParameter() As String
		Get
			Return ResourceManager.GetString("ImplementParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementProject() As String
		Get
			Return ResourceManager.GetString("ImplementProject", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImplementProjectAndExecute() As String
		Get
			Return ResourceManager.GetString("ImplementProjectAndExecute", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportedFields() As String
		Get
			Return ResourceManager.GetString("ImportedFields", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportedTables() As String
		Get
			Return ResourceManager.GetString("ImportedTables", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportInvoiceParameter() As String
		Get
			Return ResourceManager.GetString("ImportInvoiceParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportReport() As String
		Get
			Return ResourceManager.GetString("ImportReport", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportSalesInvoices() As String
		Get
			Return ResourceManager.GetString("ImportSalesInvoices", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportTable() As String
		Get
			Return ResourceManager.GetString("ImportTable", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ImportTableParenthesesWithAlias() As String
		Get
			Return ResourceManager.GetString("ImportTableParenthesesWithAlias", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IncludeInTheProject() As String
		Get
			Return ResourceManager.GetString("IncludeInTheProject", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IncorrectExpressionColonParameter() As String
		Get
			Return ResourceManager.GetString("IncorrectExpressionColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IncorrectFileFormat() As String
		Get
			Return ResourceManager.GetString("IncorrectFileFormat", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IncorrectInstallation() As String
		Get
			Return ResourceManager.GetString("IncorrectInstallation", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IncorrectVersionFormatColonParameter() As String
		Get
			Return ResourceManager.GetString("IncorrectVersionFormatColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Index() As String
		Get
			Return ResourceManager.GetString("Index", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IndexNameColonParameter() As String
		Get
			Return ResourceManager.GetString("IndexNameColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property India() As String
		Get
			Return ResourceManager.GetString("India", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IndicatesWhetherVariableModificationsAreMadeDirectlyOnTheListOrInACopy() As String
		Get
			Return ResourceManager.GetString("IndicatesWhetherVariableModificationsAreMadeDirectlyOnTheListOrInACopy", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Indices() As String
		Get
			Return ResourceManager.GetString("Indices", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Information() As String
		Get
			Return ResourceManager.GetString("Information", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InformationAboutTheUpdatesAllUpperCase() As String
		Get
			Return ResourceManager.GetString("InformationAboutTheUpdatesAllUpperCase", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Inherited() As String
		Get
			Return ResourceManager.GetString("Inherited", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InheritedPermissions() As String
		Get
			Return ResourceManager.GetString("InheritedPermissions", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InitialActionExecutedSuccessfully() As String
		Get
			Return ResourceManager.GetString("InitialActionExecutedSuccessfully", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InitializationMethodNotStaticExceptionMessage() As String
		Get
			Return ResourceManager.GetString("InitializationMethodNotStaticExceptionMessage", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InitiallyDeferredColonParameter() As String
		Get
			Return ResourceManager.GetString("InitiallyDeferredColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InOrderToCalculateJoinAutomaticallyIsNecessarySelectSameNumberOfFieldsInTheTwoTables() As String
		Get
			Return ResourceManager.GetString("InOrderToCalculateJoinAutomaticallyIsNecessarySelectSameNumberOfFieldsInTheTwoTables", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InputModeColon() As String
		Get
			Return ResourceManager.GetString("InputModeColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InsertionDateColon() As String
		Get
			Return ResourceManager.GetString("InsertionDateColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstallationTypeColon() As String
		Get
			Return ResourceManager.GetString("InstallationTypeColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstallationTypeColonParameter() As String
		Get
			Return ResourceManager.GetString("InstallationTypeColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstallationVerification() As String
		Get
			Return ResourceManager.GetString("InstallationVerification", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstalledPrograms() As String
		Get
			Return ResourceManager.GetString("InstalledPrograms", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstalledVersionColon() As String
		Get
			Return ResourceManager.GetString("InstalledVersionColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstallingSydadexServer() As String
		Get
			Return ResourceManager.GetString("InstallingSydadexServer", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Instruction() As String
		Get
			Return ResourceManager.GetString("Instruction", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InstructionNotASELECTStatement() As String
		Get
			Return ResourceManager.GetString("InstructionNotASELECTStatement", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InSubQuery() As String
		Get
			Return ResourceManager.GetString("InSubQuery", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Intelligent() As String
		Get
			Return ResourceManager.GetString("Intelligent", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IntentionallyCausedError() As String
		Get
			Return ResourceManager.GetString("IntentionallyCausedError", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InterfaceLanguageColon() As String
		Get
			Return ResourceManager.GetString("InterfaceLanguageColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InTheDefinitionOfBusinessItemParameterBetweenQuotesParameterNotDefinedParametersAreBeingUsed() As String
		Get
			Return ResourceManager.GetString("InTheDefinitionOfBusinessItemParameterBetweenQuotesParameterNotDefinedParametersAreBe" &
					"ingUsed", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InTheList() As String
		Get
			Return ResourceManager.GetString("InTheList", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InTheRow() As String
		Get
			Return ResourceManager.GetString("InTheRow", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InvertTableColumnXNotUniqueValues() As String
		Get
			Return ResourceManager.GetString("InvertTableColumnXNotUniqueValues", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property InvoiceNumberColon() As String
		Get
			Return ResourceManager.GetString("InvoiceNumberColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Ireland() As String
		Get
			Return ResourceManager.GetString("Ireland", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsClusteredColonParameter() As String
		Get
			Return ResourceManager.GetString("IsClusteredColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsDeferrableColonParameter() As String
		Get
			Return ResourceManager.GetString("IsDeferrableColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsDisabledColonParameter() As String
		Get
			Return ResourceManager.GetString("IsDisabledColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsForeignKeyColonParameter() As String
		Get
			Return ResourceManager.GetString("IsForeignKeyColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsGeographicalDimension() As String
		Get
			Return ResourceManager.GetString("IsGeographicalDimension", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsMeasure() As String
		Get
			Return ResourceManager.GetString("IsMeasure", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsNotNull() As String
		Get
			Return ResourceManager.GetString("IsNotNull", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsNull() As String
		Get
			Return ResourceManager.GetString("IsNull", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsNullableColon() As String
		Get
			Return ResourceManager.GetString("IsNullableColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsPrimaryKeyColonParameter() As String
		Get
			Return ResourceManager.GetString("IsPrimaryKeyColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Israel() As String
		Get
			Return ResourceManager.GetString("Israel", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsTimeTable() As String
		Get
			Return ResourceManager.GetString("IsTimeTable", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IStyle() As String
		Get
			Return ResourceManager.GetString("IStyle", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property IsUniqueColonParameter() As String
		Get
			Return ResourceManager.GetString("IsUniqueColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Italian() As String
		Get
			Return ResourceManager.GetString("Italian", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Italy() As String
		Get
			Return ResourceManager.GetString("Italy", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItDoesNotExistsTheFileParameterBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("ItDoesNotExistsTheFileParameterBetweenQuotes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItemNotFoundColon() As String
		Get
			Return ResourceManager.GetString("ItemNotFoundColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItemProperties() As String
		Get
			Return ResourceManager.GetString("ItemProperties", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItemType() As String
		Get
			Return ResourceManager.GetString("ItemType", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItExistsMoreThanOneCredentialForHostParameter() As String
		Get
			Return ResourceManager.GetString("ItExistsMoreThanOneCredentialForHostParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItHasNotBeenPossibleEstablishConnectionItWillBeTriedAgainInParameterS() As String
		Get
			Return ResourceManager.GetString("ItHasNotBeenPossibleEstablishConnectionItWillBeTriedAgainInParameterS", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItHasNotBeenSigned() As String
		Get
			Return ResourceManager.GetString("ItHasNotBeenSigned", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItHasNotSenseToFindItself() As String
		Get
			Return ResourceManager.GetString("ItHasNotSenseToFindItself", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsAlmostDone() As String
		Get
			Return ResourceManager.GetString("ItIsAlmostDone", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsCurrentPeriod() As String
		Get
			Return ResourceManager.GetString("ItIsCurrentPeriod", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNeededInformExcelFile() As String
		Get
			Return ResourceManager.GetString("ItIsNeededInformExcelFile", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNeededRequestUri() As String
		Get
			Return ResourceManager.GetString("ItIsNeededRequestUri", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNeededSmtpAccountToSendEmail() As String
		Get
			Return ResourceManager.GetString("ItIsNeededSmtpAccountToSendEmail", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNeededSpecifyWhereUnzip() As String
		Get
			Return ResourceManager.GetString("ItIsNeededSpecifyWhereUnzip", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNeededToInformProfilesList() As String
		Get
			Return ResourceManager.GetString("ItIsNeededToInformProfilesList", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPosibleToEditThisQuery() As String
		Get
			Return ResourceManager.GetString("ItIsNotPosibleToEditThisQuery", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPosibleToSortTheFilesOfThisDeploy() As String
		Get
			Return ResourceManager.GetString("ItIsNotPosibleToSortTheFilesOfThisDeploy", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPossibleRepresentDiagramOfThisTypeOfQuery() As String
		Get
			Return ResourceManager.GetString("ItIsNotPossibleRepresentDiagramOfThisTypeOfQuery", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPossibleToAutomaticallyRenameThisFileAnotherFileCalledParameterBetweenParenthesesAlreadyExists() As String
		Get
			Return ResourceManager.GetString("ItIsNotPossibleToAutomaticallyRenameThisFileAnotherFileCalledParameterBetweenParenthe" &
					"sesAlreadyExists", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheStartDateBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheStartDateBetweenQu" &
					"otes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheTitleBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("ItIsNotPossibleToCreateTheGoogleEventBecauseIsNecessaryToSpecifyTheTitleBetweenQuotes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsNotPossibleToSaveTheFileParameterBetweenQuotesBecauseItContainsSyntaxErrorsCheckCodeAndTryItAgain() As String
		Get
			Return ResourceManager.GetString("ItIsNotPossibleToSaveTheFileParameterBetweenQuotesBecauseItContainsSyntaxErrorsChec" &
					"kCodeAndTryItAgain", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItIsOnlyAllowedTransformToHtmlFromTestResultFileDotTrxBetweenParentheses() As String
		Get
			Return ResourceManager.GetString("ItIsOnlyAllowedTransformToHtmlFromTestResultFileDotTrxBetweenParentheses", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItMustOnlyBeCalledIfTheNodeIsFile() As String
		Get
			Return ResourceManager.GetString("ItMustOnlyBeCalledIfTheNodeIsFile", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToAccessTheDocumentCatalog() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToAccessTheDocumentCatalog", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToObtainTheColumnListOfTableParameter() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToObtainTheColumnListOfTableParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToObtainTheCoordinatesListForTheDimensionParameterBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToObtainTheCoordinatesListForTheDimensionParameterBetweenQuotes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToObtainTheKeyListOfTableParameter() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToObtainTheKeyListOfTableParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToOpenTheProjectColonParameter() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToOpenTheProjectColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToUseThisCatalog() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToUseThisCatalog", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ItWasNotPossibleToValidateProductKey() As String
		Get
			Return ResourceManager.GetString("ItWasNotPossibleToValidateProductKey", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Japan() As String
		Get
			Return ResourceManager.GetString("Japan", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Job() As String
		Get
			Return ResourceManager.GetString("Job", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JobManager() As String
		Get
			Return ResourceManager.GetString("JobManager", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Jobs() As String
		Get
			Return ResourceManager.GetString("Jobs", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JobsColon() As String
		Get
			Return ResourceManager.GetString("JobsColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JobsFolderColon() As String
		Get
			Return ResourceManager.GetString("JobsFolderColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JoinBetweenTablesNotFound() As String
		Get
			Return ResourceManager.GetString("JoinBetweenTablesNotFound", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JoinDateAndDurationOfVerificationParameters() As String
		Get
			Return ResourceManager.GetString("JoinDateAndDurationOfVerificationParameters", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JoinProperties() As String
		Get
			Return ResourceManager.GetString("JoinProperties", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Joins() As String
		Get
			Return ResourceManager.GetString("Joins", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JoinsColon() As String
		Get
			Return ResourceManager.GetString("JoinsColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JpegImage() As String
		Get
			Return ResourceManager.GetString("JpegImage", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property JsonApiService() As String
		Get
			Return ResourceManager.GetString("JsonApiService", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Key() As String
		Get
			Return ResourceManager.GetString("Key", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property KeyAttributeColon() As String
		Get
			Return ResourceManager.GetString("KeyAttributeColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property KeyNameColon() As String
		Get
			Return ResourceManager.GetString("KeyNameColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property KeyNameColonParameter() As String
		Get
			Return ResourceManager.GetString("KeyNameColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property KeywordsColon() As String
		Get
			Return ResourceManager.GetString("KeywordsColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property KindOfPaperColon() As String
		Get
			Return ResourceManager.GetString("KindOfPaperColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Language() As String
		Get
			Return ResourceManager.GetString("Language", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LanguageColon() As String
		Get
			Return ResourceManager.GetString("LanguageColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Languages() As String
		Get
			Return ResourceManager.GetString("Languages", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LastModification() As String
		Get
			Return ResourceManager.GetString("LastModification", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LastUpdateColon() As String
		Get
			Return ResourceManager.GetString("LastUpdateColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LastVerification() As String
		Get
			Return ResourceManager.GetString("LastVerification", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Latitude() As String
		Get
			Return ResourceManager.GetString("Latitude", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LatitudeFieldColon() As String
		Get
			Return ResourceManager.GetString("LatitudeFieldColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LaunchApplicationOnFinishWasNotReportedCorrectly() As String
		Get
			Return ResourceManager.GetString("LaunchApplicationOnFinishWasNotReportedCorrectly", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Left() As String
		Get
			Return ResourceManager.GetString("Left", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LeftColon() As String
		Get
			Return ResourceManager.GetString("LeftColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Length() As String
		Get
			Return ResourceManager.GetString("Length", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LessThan() As String
		Get
			Return ResourceManager.GetString("LessThan", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LessThanOrEqualTo() As String
		Get
			Return ResourceManager.GetString("LessThanOrEqualTo", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LicenceDeleted() As String
		Get
			Return ResourceManager.GetString("LicenceDeleted", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LicenseInformation() As String
		Get
			Return ResourceManager.GetString("LicenseInformation", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LicenseNumberColon() As String
		Get
			Return ResourceManager.GetString("LicenseNumberColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LicenseNumberColonParameter() As String
		Get
			Return ResourceManager.GetString("LicenseNumberColonParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LikePattern() As String
		Get
			Return ResourceManager.GetString("LikePattern", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LimitColon() As String
		Get
			Return ResourceManager.GetString("LimitColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LimitNumberOfRows() As String
		Get
			Return ResourceManager.GetString("LimitNumberOfRows", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LimitResult() As String
		Get
			Return ResourceManager.GetString("LimitResult", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LimitResultsCountToColon() As String
		Get
			Return ResourceManager.GetString("LimitResultsCountToColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Line() As String
		Get
			Return ResourceManager.GetString("Line", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LineParameterColumnParameter() As String
		Get
			Return ResourceManager.GetString("LineParameterColumnParameter", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Lines() As String
		Get
			Return ResourceManager.GetString("Lines", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ListOfValues() As String
		Get
			Return ResourceManager.GetString("ListOfValues", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ListOfValuesColon() As String
		Get
			Return ResourceManager.GetString("ListOfValuesColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ListPropertyHasNotBeenFound() As String
		Get
			Return ResourceManager.GetString("ListPropertyHasNotBeenFound", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Load() As String
		Get
			Return ResourceManager.GetString("Load", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadedMainWindowParenthesesAfterParameterMs() As String
		Get
			Return ResourceManager.GetString("LoadedMainWindowParenthesesAfterParameterMs", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadedSplashParenthesesAfterParameterMs() As String
		Get
			Return ResourceManager.GetString("LoadedSplashParenthesesAfterParameterMs", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Loading() As String
		Get
			Return ResourceManager.GetString("Loading", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadingSydadexBindings() As String
		Get
			Return ResourceManager.GetString("LoadingSydadexBindings", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadingCssElipsis() As String
		Get
			Return ResourceManager.GetString("LoadingCssElipsis", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadingJsElipsis() As String
		Get
			Return ResourceManager.GetString("LoadingJsElipsis", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadOfParameterFilesStartsParenthesesParameterMb() As String
		Get
			Return ResourceManager.GetString("LoadOfParameterFilesStartsParenthesesParameterMb", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LoadOfTableParameterBetweenQuotes() As String
		Get
			Return ResourceManager.GetString("LoadOfTableParameterBetweenQuotes", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Loads() As String
		Get
			Return ResourceManager.GetString("Loads", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalCatalog() As String
		Get
			Return ResourceManager.GetString("LocalCatalog", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalCatalogs() As String
		Get
			Return ResourceManager.GetString("LocalCatalogs", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalCube() As String
		Get
			Return ResourceManager.GetString("LocalCube", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalCubesColon() As String
		Get
			Return ResourceManager.GetString("LocalCubesColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalDocuments() As String
		Get
			Return ResourceManager.GetString("LocalDocuments", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalFolder() As String
		Get
			Return ResourceManager.GetString("LocalFolder", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocalServerColon() As String
		Get
			Return ResourceManager.GetString("LocalServerColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocateInCatalog() As String
		Get
			Return ResourceManager.GetString("LocateInCatalog", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocateTableInDiagram() As String
		Get
			Return ResourceManager.GetString("LocateTableInDiagram", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Location() As String
		Get
			Return ResourceManager.GetString("Location", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LocationColon() As String
		Get
			Return ResourceManager.GetString("LocationColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LockQueryParenthesesPreventsAddingRemovingColumnsAndFilters() As String
		Get
			Return ResourceManager.GetString("LockQueryParenthesesPreventsAddingRemovingColumnsAndFilters", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LockReport() As String
		Get
			Return ResourceManager.GetString("LockReport", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property Log() As String
		Get
			Return ResourceManager.GetString("Log", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LogDatabaseColon() As String
		Get
			Return ResourceManager.GetString("LogDatabaseColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LogLocationColon() As String
		Get
			Return ResourceManager.GetString("LogLocationColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LookForUpdates() As String
		Get
			Return ResourceManager.GetString("LookForUpdates", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property LookingForDifferences() As String
		Get
			Return ResourceManager.GetString("LookingForDifferences", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property MagicLight() As String
		Get
			Return ResourceManager.GetString("MagicLight", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageAuthorizations() As String
		Get
			Return ResourceManager.GetString("ManageAuthorizations", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageConnections() As String
		Get
			Return ResourceManager.GetString("ManageConnections", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageEnvironments() As String
		Get
			Return ResourceManager.GetString("ManageEnvironments", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageFilters() As String
		Get
			Return ResourceManager.GetString("ManageFilters", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageFolderAuthorizations() As String
		Get
			Return ResourceManager.GetString("ManageFolderAuthorizations", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManageServers() As String
		Get
			Return ResourceManager.GetString("ManageServers", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property ManagingAuthorizationsForTheDirectoryColon() As String
		Get
			Return ResourceManager.GetString("ManagingAuthorizationsForTheDirectoryColon", resourceCulture)
		End Get
	End Property

	Public Shared ReadOnly Property MandatorySelectionParenthesesPreventsDependantPanelsFromBeingExecutedUnlessThereIsAnyFieldSelected() As String
		Get
			Return ResourceManager.GetString("MandatorySelectionParenthesesPreventsDependantPanelsFromBeingExecutedUnlessThereIsAn" &
					"yFieldSelected", resourceCulture)
		End Get
	End Property
End Class
End Namespace
