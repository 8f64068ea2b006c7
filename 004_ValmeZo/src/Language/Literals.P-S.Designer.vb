Namespace Language
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Class Literals
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pass to query. Se usa la sustitución de cadena.
        '''</summary>
        Public Shared ReadOnly Property PassToQuery() As String
            Get
                Return ResourceManager.GetString("PassToQuery", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pass to query, with no substitution (parentheses) of calculated column.
        '''</summary>
        Public Shared ReadOnly Property PassToQueryParenthesesCalculatedColumn() As String
            Get
                Return ResourceManager.GetString("PassToQueryParenthesesCalculatedColumn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Password:.
        '''</summary>
        Public Shared ReadOnly Property PasswordColon() As String
            Get
                Return ResourceManager.GetString("PasswordColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Paste.
        '''</summary>
        Public Shared ReadOnly Property Paste() As String
            Get
                Return ResourceManager.GetString("Paste", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Path.
        '''</summary>
        Public Shared ReadOnly Property Path() As String
            Get
                Return ResourceManager.GetString("Path", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Path:.
        '''</summary>
        Public Shared ReadOnly Property PathColon() As String
            Get
                Return ResourceManager.GetString("PathColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Path or Url of the catalog:.
        '''</summary>
        Public Shared ReadOnly Property PathOrUrlOfTheCatalogColon() As String
            Get
                Return ResourceManager.GetString("PathOrUrlOfTheCatalogColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Payment.
        '''</summary>
        Public Shared ReadOnly Property Payment() As String
            Get
                Return ResourceManager.GetString("Payment", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Payment Receipts.
        '''</summary>
        Public Shared ReadOnly Property PaymentReceipts() As String
            Get
                Return ResourceManager.GetString("PaymentReceipts", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pdf Export.
        '''</summary>
        Public Shared ReadOnly Property PdfExport() As String
            Get
                Return ResourceManager.GetString("PdfExport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pending.
        '''</summary>
        Public Shared ReadOnly Property Pending() As String
            Get
                Return ResourceManager.GetString("Pending", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage.
        '''</summary>
        Public Shared ReadOnly Property Percentage() As String
            Get
                Return ResourceManager.GetString("Percentage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage of the Total.
        '''</summary>
        Public Shared ReadOnly Property PercentageOfTheTotal() As String
            Get
                Return ResourceManager.GetString("PercentageOfTheTotal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage of the Total Count of records.
        '''</summary>
        Public Shared ReadOnly Property PercentageOfTheTotalCountOfRecords() As String
            Get
                Return ResourceManager.GetString("PercentageOfTheTotalCountOfRecords", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage (parameter).
        '''</summary>
        Public Shared ReadOnly Property PercentageParameter() As String
            Get
                Return ResourceManager.GetString("PercentageParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage sales margin A vs Cost B.
        '''</summary>
        Public Shared ReadOnly Property PercentageSalesMarginAVsCostB() As String
            Get
                Return ResourceManager.GetString("PercentageSalesMarginAVsCostB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage variation of A vs B.
        '''</summary>
        Public Shared ReadOnly Property PercentageVariationOfAVsB() As String
            Get
                Return ResourceManager.GetString("PercentageVariationOfAVsB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Percentage with respect to a group.
        '''</summary>
        Public Shared ReadOnly Property PercentageWithRespectToAGroup() As String
            Get
                Return ResourceManager.GetString("PercentageWithRespectToAGroup", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Performed bulk insert to the table in process pending.
        '''</summary>
        Public Shared ReadOnly Property PerformedBulkInsertOnParameter() As String
            Get
                Return ResourceManager.GetString("PerformedBulkInsertOnParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Bulk insertion in a table intermediate work done with parameter:
        '''Read records.
        '''</summary>
        Public Shared ReadOnly Property PerformedBulkInsertonParameterParenthesesParameterReadRecords() As String
            Get
                Return ResourceManager.GetString("PerformedBulkInsertonParameterParenthesesParameterReadRecords", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Period.
        '''</summary>
        Public Shared ReadOnly Property Period() As String
            Get
                Return ResourceManager.GetString("Period", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Period code:.
        '''</summary>
        Public Shared ReadOnly Property PeriodCodeColon() As String
            Get
                Return ResourceManager.GetString("PeriodCodeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Period:.
        '''</summary>
        Public Shared ReadOnly Property PeriodColon() As String
            Get
                Return ResourceManager.GetString("PeriodColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Periods.
        '''</summary>
        Public Shared ReadOnly Property Periods() As String
            Get
                Return ResourceManager.GetString("Periods", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Permissions:.
        '''</summary>
        Public Shared ReadOnly Property PermissionsColon() As String
            Get
                Return ResourceManager.GetString("PermissionsColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Permissions are evaluated sequentially. In case of contradictory assignments, the last prevails. If no permission is applicable, the default application permissions are maintained..
        '''</summary>
        Public Shared ReadOnly Property PermissionsEvaluatedSequentiallyInCaseContradictoryAssignmentsLastPrevailsIfNoPermissionApplicableDefaultApplicationPermissionsAreMaintained() As String
            Get
                Return ResourceManager.GetString("PermissionsEvaluatedSequentiallyInCaseContradictoryAssignmentsLastPrevailsIfNoPermissio" &
                        "nApplicableDefaultApplicationPermissionsAreMaintained", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Peru.
        '''</summary>
        Public Shared ReadOnly Property Peru() As String
            Get
                Return ResourceManager.GetString("Peru", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Philippines.
        '''</summary>
        Public Shared ReadOnly Property Philippines() As String
            Get
                Return ResourceManager.GetString("Philippines", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pie.
        '''</summary>
        Public Shared ReadOnly Property Pie() As String
            Get
                Return ResourceManager.GetString("Pie", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pie charts and maps need at least one indicator.
        '''</summary>
        Public Shared ReadOnly Property PieChartsMapsNeedAtLeastOneIndicator() As String
            Get
                Return ResourceManager.GetString("PieChartsMapsNeedAtLeastOneIndicator", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pivot table.
        '''</summary>
        Public Shared ReadOnly Property PivotTable() As String
            Get
                Return ResourceManager.GetString("PivotTable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Please wait....
        '''</summary>
        Public Shared ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a PNG Image.
        '''</summary>
        Public Shared ReadOnly Property PngImage() As String
            Get
                Return ResourceManager.GetString("PngImage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a (points).
        '''</summary>
        Public Shared ReadOnly Property Points() As String
            Get
                Return ResourceManager.GetString("Points", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Pop-up window.
        '''</summary>
        Public Shared ReadOnly Property PopupWindow() As String
            Get
                Return ResourceManager.GetString("PopupWindow", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Port:.
        '''</summary>
        Public Shared ReadOnly Property PortColon() As String
            Get
                Return ResourceManager.GetString("PortColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Portugal.
        '''</summary>
        Public Shared ReadOnly Property Portugal() As String
            Get
                Return ResourceManager.GetString("Portugal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Portuguese.
        '''</summary>
        Public Shared ReadOnly Property Portuguese() As String
            Get
                Return ResourceManager.GetString("Portuguese", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Post call.
        '''</summary>
        Public Shared ReadOnly Property PostCall() As String
            Get
                Return ResourceManager.GetString("PostCall", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Postprocess code:.
        '''</summary>
        Public Shared ReadOnly Property PostprocessCodeColon() As String
            Get
                Return ResourceManager.GetString("PostprocessCodeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Preprocess code:.
        '''</summary>
        Public Shared ReadOnly Property PreprocessCodeColon() As String
            Get
                Return ResourceManager.GetString("PreprocessCodeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Print.
        '''</summary>
        Public Shared ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Printable report.
        '''</summary>
        Public Shared ReadOnly Property PrintableReport() As String
            Get
                Return ResourceManager.GetString("PrintableReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Problem checking parameter: «Parameter».
        '''</summary>
        Public Shared ReadOnly Property ProblemCheckingParameterParameter() As String
            Get
                Return ResourceManager.GetString("ProblemCheckingParameterParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Problem getting property «parameter» of a «parameter».
        '''</summary>
        Public Shared ReadOnly Property ProblemGettingPropertyParameterBetweenQuotesOfAParameterBetweenQuotes() As String
            Get
                Return ResourceManager.GetString("ProblemGettingPropertyParameterBetweenQuotesOfAParameterBetweenQuotes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Problem parsing: parameter.
        '''</summary>
        Public Shared ReadOnly Property ProblemParsingColonParameter() As String
            Get
                Return ResourceManager.GetString("ProblemParsingColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Procedure.
        '''</summary>
        Public Shared ReadOnly Property Procedure() As String
            Get
                Return ResourceManager.GetString("Procedure", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Procedure:.
        '''</summary>
        Public Shared ReadOnly Property ProcedureColon() As String
            Get
                Return ResourceManager.GetString("ProcedureColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Procedures.
        '''</summary>
        Public Shared ReadOnly Property Procedures() As String
            Get
                Return ResourceManager.GetString("Procedures", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Processes.
        '''</summary>
        Public Shared ReadOnly Property Processes() As String
            Get
                Return ResourceManager.GetString("Processes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Product activated.
        '''</summary>
        Public Shared ReadOnly Property ProductActivated() As String
            Get
                Return ResourceManager.GetString("ProductActivated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Product key.
        '''</summary>
        Public Shared ReadOnly Property ProductKey() As String
            Get
                Return ResourceManager.GetString("ProductKey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Progressive.
        '''</summary>
        Public Shared ReadOnly Property Progressive() As String
            Get
                Return ResourceManager.GetString("Progressive", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Project.
        '''</summary>
        Public Shared ReadOnly Property Project() As String
            Get
                Return ResourceManager.GetString("Project", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Project environment.
        '''</summary>
        Public Shared ReadOnly Property ProjectEnvironment() As String
            Get
                Return ResourceManager.GetString("ProjectEnvironment", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Project files.
        '''</summary>
        Public Shared ReadOnly Property ProjectFiles() As String
            Get
                Return ResourceManager.GetString("ProjectFiles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Project implementation.
        '''</summary>
        Public Shared ReadOnly Property ProjectImplementation() As String
            Get
                Return ResourceManager.GetString("ProjectImplementation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Project properties.
        '''</summary>
        Public Shared ReadOnly Property ProjectProperties() As String
            Get
                Return ResourceManager.GetString("ProjectProperties", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Propagate selection to other panels.
        '''</summary>
        Public Shared ReadOnly Property PropagateSelectionToOtherPanels() As String
            Get
                Return ResourceManager.GetString("PropagateSelectionToOtherPanels", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Propagation mode.
        '''</summary>
        Public Shared ReadOnly Property PropagationMode() As String
            Get
                Return ResourceManager.GetString("PropagationMode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Propagation mode to other panels of this sheet.
        '''</summary>
        Public Shared ReadOnly Property PropagationModeToOtherPanelsOfThisSheet() As String
            Get
                Return ResourceManager.GetString("PropagationModeToOtherPanelsOfThisSheet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Propagation to all panels.
        '''</summary>
        Public Shared ReadOnly Property PropagationToAllPanels() As String
            Get
                Return ResourceManager.GetString("PropagationToAllPanels", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Properties.
        '''</summary>
        Public Shared ReadOnly Property Properties() As String
            Get
                Return ResourceManager.GetString("Properties", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Properties:.
        '''</summary>
        Public Shared ReadOnly Property PropertiesColon() As String
            Get
                Return ResourceManager.GetString("PropertiesColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Property &apos;parameter&apos; asnot been properly assigned in parameter.
        '''</summary>
        Public Shared ReadOnly Property PropertyPArameterBetweenQuotesasNotBeenProperlyAssignedInParameter() As String
            Get
                Return ResourceManager.GetString("PropertyPArameterBetweenQuotesasNotBeenProperlyAssignedInParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Property «parameter» linked to incorrect type.
        '''</summary>
        Public Shared ReadOnly Property PropertyParameterBetweenQuotesLinkedToIncorrectType() As String
            Get
                Return ResourceManager.GetString("PropertyParameterBetweenQuotesLinkedToIncorrectType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Property «Parameter» not found in object of type «Parameter».
        '''</summary>
        Public Shared ReadOnly Property PropertyParameterBetweenQuotesNotFoundInObjectOfTypeParameterBetweenQuotes() As String
            Get
                Return ResourceManager.GetString("PropertyParameterBetweenQuotesNotFoundInObjectOfTypeParameterBetweenQuotes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Property «parameter» not found in parameter.
        '''</summary>
        Public Shared ReadOnly Property PropertyParameterBetweenQuotesNotFoundInParameter() As String
            Get
                Return ResourceManager.GetString("PropertyParameterBetweenQuotesNotFoundInParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Provider.
        '''</summary>
        Public Shared ReadOnly Property Provider() As String
            Get
                Return ResourceManager.GetString("Provider", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Provider code:.
        '''</summary>
        Public Shared ReadOnly Property ProviderCodeColon() As String
            Get
                Return ResourceManager.GetString("ProviderCodeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Provider:.
        '''</summary>
        Public Shared ReadOnly Property ProviderColon() As String
            Get
                Return ResourceManager.GetString("ProviderColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Providers.
        '''</summary>
        Public Shared ReadOnly Property Providers() As String
            Get
                Return ResourceManager.GetString("Providers", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Proxy:.
        '''</summary>
        Public Shared ReadOnly Property ProxyColon() As String
            Get
                Return ResourceManager.GetString("ProxyColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Publication date:.
        '''</summary>
        Public Shared ReadOnly Property PublicationDateColon() As String
            Get
                Return ResourceManager.GetString("PublicationDateColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Puerto Rico.
        '''</summary>
        Public Shared ReadOnly Property PuertoRico() As String
            Get
                Return ResourceManager.GetString("PuertoRico", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Bill.
        '''</summary>
        Public Shared ReadOnly Property PurchaseInvoice() As String
            Get
                Return ResourceManager.GetString("PurchaseInvoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Purchase invoices.
        '''</summary>
        Public Shared ReadOnly Property PurchaseInvoices() As String
            Get
                Return ResourceManager.GetString("PurchaseInvoices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Quarter field:.
        '''</summary>
        Public Shared ReadOnly Property QuarterFieldColon() As String
            Get
                Return ResourceManager.GetString("QuarterFieldColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Queries.
        '''</summary>
        Public Shared ReadOnly Property Queries() As String
            Get
                Return ResourceManager.GetString("Queries", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Queries:.
        '''</summary>
        Public Shared ReadOnly Property QueriesColon() As String
            Get
                Return ResourceManager.GetString("QueriesColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Queries editor.
        '''</summary>
        Public Shared ReadOnly Property QueriesEditor() As String
            Get
                Return ResourceManager.GetString("QueriesEditor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Queries history.
        '''</summary>
        Public Shared ReadOnly Property QueriesHistory() As String
            Get
                Return ResourceManager.GetString("QueriesHistory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query.
        '''</summary>
        Public Shared ReadOnly Property Query() As String
            Get
                Return ResourceManager.GetString("Query", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query editor.
        '''</summary>
        Public Shared ReadOnly Property QueryEditor() As String
            Get
                Return ResourceManager.GetString("QueryEditor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query executed successfully at.
        '''</summary>
        Public Shared ReadOnly Property QueryExecutedSuccessfullyAt() As String
            Get
                Return ResourceManager.GetString("QueryExecutedSuccessfullyAt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query result is empty and it must be a single row..
        '''</summary>
        Public Shared ReadOnly Property QueryResultEmptyMustBeSingleRowExceptionMessage() As String
            Get
                Return ResourceManager.GetString("QueryResultEmptyMustBeSingleRowExceptionMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query result has more than one row and it must be a single row..
        '''</summary>
        Public Shared ReadOnly Property QueryResultMoreThanOneRowMustBeSingleRowExceptionMessage() As String
            Get
                Return ResourceManager.GetString("QueryResultMoreThanOneRowMustBeSingleRowExceptionMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query result is not a single value..
        '''</summary>
        Public Shared ReadOnly Property QueryResultNotScalarExceptionMessage() As String
            Get
                Return ResourceManager.GetString("QueryResultNotScalarExceptionMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Queue full. No additional message will be loaded. This may be due to a block or a large number of pending messages. Call development team..
        '''</summary>
        Public Shared ReadOnly Property QueueFullNoAdditionalMessageWillBeLoaded() As String
            Get
                Return ResourceManager.GetString("QueueFullNoAdditionalMessageWillBeLoaded", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Query.
        '''</summary>
        Public Shared ReadOnly Property QueyUpperCase() As String
            Get
                Return ResourceManager.GetString("QueyUpperCase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ram memory: «parameter» Mb.
        '''</summary>
        Public Shared ReadOnly Property RamMemoryColonParameterMb() As String
            Get
                Return ResourceManager.GetString("RamMemoryColonParameterMb", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ranking percentage.
        '''</summary>
        Public Shared ReadOnly Property RankingPercentage() As String
            Get
                Return ResourceManager.GetString("RankingPercentage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a C.
        '''</summary>
        Public Shared ReadOnly Property Read() As String
            Get
                Return ResourceManager.GetString("Read", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a CP.
        '''</summary>
        Public Shared ReadOnly Property ReadAndWrite() As String
            Get
                Return ResourceManager.GetString("ReadAndWrite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reading directory: parameter.
        '''</summary>
        Public Shared ReadOnly Property ReadingDirectoryColonParameter() As String
            Get
                Return ResourceManager.GetString("ReadingDirectoryColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Excel table: parameter.
        '''</summary>
        Public Shared ReadOnly Property ReadingExcelTableColonParameter() As String
            Get
                Return ResourceManager.GetString("ReadingExcelTableColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reading parameter.
        '''</summary>
        Public Shared ReadOnly Property ReadingParameter() As String
            Get
                Return ResourceManager.GetString("ReadingParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Read-only document:.
        '''</summary>
        Public Shared ReadOnly Property ReadOnlyDocumentColon() As String
            Get
                Return ResourceManager.GetString("ReadOnlyDocumentColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ready to extract and load the file of data parameter.
        '''</summary>
        Public Shared ReadOnly Property ReadyToExtractAndLoadFileDataParameter() As String
            Get
                Return ResourceManager.GetString("ReadyToExtractAndLoadFileDataParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Ready to extract and load the data of the table in process parameter.
        '''</summary>
        Public Shared ReadOnly Property ReadyToExtractAndLoadTableDataParameter() As String
            Get
                Return ResourceManager.GetString("ReadyToExtractAndLoadTableDataParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recalculate default format.
        '''</summary>
        Public Shared ReadOnly Property RecalculateDefaultFormat() As String
            Get
                Return ResourceManager.GetString("RecalculateDefaultFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Receipt number:.
        '''</summary>
        Public Shared ReadOnly Property ReceiptNumberColon() As String
            Get
                Return ResourceManager.GetString("ReceiptNumberColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recent catalogs.
        '''</summary>
        Public Shared ReadOnly Property RecentCatalogs() As String
            Get
                Return ResourceManager.GetString("RecentCatalogs", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recent catalogs:.
        '''</summary>
        Public Shared ReadOnly Property RecentCatalogsColon() As String
            Get
                Return ResourceManager.GetString("RecentCatalogsColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recent projects.
        '''</summary>
        Public Shared ReadOnly Property RecentProjects() As String
            Get
                Return ResourceManager.GetString("RecentProjects", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recent reports.
        '''</summary>
        Public Shared ReadOnly Property RecentReports() As String
            Get
                Return ResourceManager.GetString("RecentReports", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recents.
        '''</summary>
        Public Shared ReadOnly Property Recents() As String
            Get
                Return ResourceManager.GetString("Recents", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Recompile required to incorporate changes....
        '''</summary>
        Public Shared ReadOnly Property RecompileRequiredToIncorporateChanges() As String
            Get
                Return ResourceManager.GetString("RecompileRequiredToIncorporateChanges", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Record Cronoserver activity in a log database.
        '''</summary>
        Public Shared ReadOnly Property RecordSydadexServerActivityInALogDatabase() As String
            Get
                Return ResourceManager.GetString("RecordSydadexServerActivityInALogDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Red clock.
        '''</summary>
        Public Shared ReadOnly Property RedClock() As String
            Get
                Return ResourceManager.GetString("RedClock", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a References.
        '''</summary>
        Public Shared ReadOnly Property References() As String
            Get
                Return ResourceManager.GetString("References", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reference to non-existent property::.
        '''</summary>
        Public Shared ReadOnly Property ReferenceToNonExistentPropertyColon() As String
            Get
                Return ResourceManager.GetString("ReferenceToNonExistentPropertyColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Refresh.
        '''</summary>
        Public Shared ReadOnly Property Refresh() As String
            Get
                Return ResourceManager.GetString("Refresh", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Region:.
        '''</summary>
        Public Shared ReadOnly Property RegionColon() As String
            Get
                Return ResourceManager.GetString("RegionColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Register.
        '''</summary>
        Public Shared ReadOnly Property Register() As String
            Get
                Return ResourceManager.GetString("Register", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Servers.
        '''</summary>
        Public Shared ReadOnly Property RegisteredServers() As String
            Get
                Return ResourceManager.GetString("RegisteredServers", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Servers:.
        '''</summary>
        Public Shared ReadOnly Property RegisteredServersColon() As String
            Get
                Return ResourceManager.GetString("RegisteredServersColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Register product.
        '''</summary>
        Public Shared ReadOnly Property RegisterProduct() As String
            Get
                Return ResourceManager.GetString("RegisterProduct", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Registration.
        '''</summary>
        Public Shared ReadOnly Property Registration() As String
            Get
                Return ResourceManager.GetString("Registration", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Registration completed successfully.
        '''</summary>
        Public Shared ReadOnly Property RegistrationCompletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("RegistrationCompletedSuccessfully", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reload from disc.
        '''</summary>
        Public Shared ReadOnly Property ReloadFromDisc() As String
            Get
                Return ResourceManager.GetString("ReloadFromDisc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reloading site components....
        '''</summary>
        Public Shared ReadOnly Property ReloadingSiteComponents() As String
            Get
                Return ResourceManager.GetString("ReloadingSiteComponents", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Remote backups&apos; location.
        '''</summary>
        Public Shared ReadOnly Property RemoteBackupsLocation() As String
            Get
                Return ResourceManager.GetString("RemoteBackupsLocation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Remote catalog is innaccesible (parameter). Check internet connection and remote catalog address..
        '''</summary>
        Public Shared ReadOnly Property RemoteCatalogInnaccesibleParameterBetweenParenthesesCheckInternetConnectionAndRemoteCatalogAddress() As String
            Get
                Return ResourceManager.GetString("RemoteCatalogInnaccesibleParameterBetweenParenthesesCheckInternetConnectionAndRemoteCatal" &
                        "ogAddress", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Remove from the list.
        '''</summary>
        Public Shared ReadOnly Property RemoveFromTheList() As String
            Get
                Return ResourceManager.GetString("RemoveFromTheList", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Remove key.
        '''</summary>
        Public Shared ReadOnly Property RemoveKey() As String
            Get
                Return ResourceManager.GetString("RemoveKey", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rename.
        '''</summary>
        Public Shared ReadOnly Property Rename() As String
            Get
                Return ResourceManager.GetString("Rename", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Repeated instruction.
        '''</summary>
        Public Shared ReadOnly Property RepeatedInstruction() As String
            Get
                Return ResourceManager.GetString("RepeatedInstruction", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Replace by calculation.
        '''</summary>
        Public Shared ReadOnly Property ReplaceByCalculation() As String
            Get
                Return ResourceManager.GetString("ReplaceByCalculation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Replace the main color with parameter.
        '''</summary>
        Public Shared ReadOnly Property ReplaceTheMainColorWithParameter() As String
            Get
                Return ResourceManager.GetString("ReplaceTheMainColorWithParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Replace with.
        '''</summary>
        Public Shared ReadOnly Property ReplaceWith() As String
            Get
                Return ResourceManager.GetString("ReplaceWith", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report.
        '''</summary>
        Public Shared ReadOnly Property Report() As String
            Get
                Return ResourceManager.GetString("Report", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report:.
        '''</summary>
        Public Shared ReadOnly Property ReportColon() As String
            Get
                Return ResourceManager.GetString("ReportColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report explorer.
        '''</summary>
        Public Shared ReadOnly Property ReportExplorer() As String
            Get
                Return ResourceManager.GetString("ReportExplorer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report loaded successfully.
        '''</summary>
        Public Shared ReadOnly Property ReportLoadedSuccessfully() As String
            Get
                Return ResourceManager.GetString("ReportLoadedSuccessfully", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report manager.
        '''</summary>
        Public Shared ReadOnly Property ReportManager() As String
            Get
                Return ResourceManager.GetString("ReportManager", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report parameter.
        '''</summary>
        Public Shared ReadOnly Property ReportParameter() As String
            Get
                Return ResourceManager.GetString("ReportParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Report properties.
        '''</summary>
        Public Shared ReadOnly Property ReportProperties() As String
            Get
                Return ResourceManager.GetString("ReportProperties", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reports.
        '''</summary>
        Public Shared ReadOnly Property Reports() As String
            Get
                Return ResourceManager.GetString("Reports", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reports from cubes are not yet available....
        '''</summary>
        Public Shared ReadOnly Property ReportsFromCubesAreNotYetAvailable() As String
            Get
                Return ResourceManager.GetString("ReportsFromCubesAreNotYetAvailable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Repository:.
        '''</summary>
        Public Shared ReadOnly Property RepositoryColon() As String
            Get
                Return ResourceManager.GetString("RepositoryColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Representation mode.
        '''</summary>
        Public Shared ReadOnly Property RepresentationMode() As String
            Get
                Return ResourceManager.GetString("RepresentationMode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Resource directory «parameter» does not exist.
        '''</summary>
        Public Shared ReadOnly Property ResourceDirectoryNotExistsParameterBetweenQuotes() As String
            Get
                Return ResourceManager.GetString("ResourceDirectoryNotExistsParameterBetweenQuotes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Resource not found:.
        '''</summary>
        Public Shared ReadOnly Property ResourceNotFoundColon() As String
            Get
                Return ResourceManager.GetString("ResourceNotFoundColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Restoring database.
        '''</summary>
        Public Shared ReadOnly Property RestoringDatabase() As String
            Get
                Return ResourceManager.GetString("RestoringDatabase", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Restriction.
        '''</summary>
        Public Shared ReadOnly Property Restriction() As String
            Get
                Return ResourceManager.GetString("Restriction", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Restriction name: parameter.
        '''</summary>
        Public Shared ReadOnly Property RestrictionNameColonParameter() As String
            Get
                Return ResourceManager.GetString("RestrictionNameColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Restrictions.
        '''</summary>
        Public Shared ReadOnly Property Restrictions() As String
            Get
                Return ResourceManager.GetString("Restrictions", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Restriction type: parameter.
        '''</summary>
        Public Shared ReadOnly Property RestrictionTypeColonParameter() As String
            Get
                Return ResourceManager.GetString("RestrictionTypeColonParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Result.
        '''</summary>
        Public Shared ReadOnly Property Result() As String
            Get
                Return ResourceManager.GetString("Result", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Number of returned records.
        '''</summary>
        Public Shared ReadOnly Property ReturnedRecords() As String
            Get
                Return ResourceManager.GetString("ReturnedRecords", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Right.
        '''</summary>
        Public Shared ReadOnly Property Right() As String
            Get
                Return ResourceManager.GetString("Right", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Right:.
        '''</summary>
        Public Shared ReadOnly Property RightColon() As String
            Get
                Return ResourceManager.GetString("RightColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rotation scheme:.
        '''</summary>
        Public Shared ReadOnly Property RotationSchemeColon() As String
            Get
                Return ResourceManager.GetString("RotationSchemeColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rotation scheme not defined..
        '''</summary>
        Public Shared ReadOnly Property RotationSchemeNotDefined() As String
            Get
                Return ResourceManager.GetString("RotationSchemeNotDefined", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Routes.
        '''</summary>
        Public Shared ReadOnly Property Routes() As String
            Get
                Return ResourceManager.GetString("Routes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rows have been obtainedrows: parameter.
        '''</summary>
        Public Shared ReadOnly Property RowsHaveBeenObtainedParameter() As String
            Get
                Return ResourceManager.GetString("RowsHaveBeenObtainedParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Row subtotal location.
        '''</summary>
        Public Shared ReadOnly Property RowSubtotalLocation() As String
            Get
                Return ResourceManager.GetString("RowSubtotalLocation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rtf format.
        '''</summary>
        Public Shared ReadOnly Property RtfFormat() As String
            Get
                Return ResourceManager.GetString("RtfFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Execute Job.
        '''</summary>
        Public Shared ReadOnly Property RunASydadexJob() As String
            Get
                Return ResourceManager.GetString("RunASydadexJob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Run garbage collector.
        '''</summary>
        Public Shared ReadOnly Property RunGarbageCollector() As String
            Get
                Return ResourceManager.GetString("RunGarbageCollector", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Run tests: &lt;code&gt;parameter.
        '''</summary>
        Public Shared ReadOnly Property RunTestsColonParameterProjects() As String
            Get
                Return ResourceManager.GetString("RunTestsColonParameterProjects", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Russia.
        '''</summary>
        Public Shared ReadOnly Property Russia() As String
            Get
                Return ResourceManager.GetString("Russia", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Russian.
        '''</summary>
        Public Shared ReadOnly Property Russian() As String
            Get
                Return ResourceManager.GetString("Russian", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a S3 bucket where &apos;Upload directory&apos; must be specified.
        '''</summary>
        Public Shared ReadOnly Property S3BucketWhereUploadDirectoryMustBeSpecified() As String
            Get
                Return ResourceManager.GetString("S3BucketWhereUploadDirectoryMustBeSpecified", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Bill.
        '''</summary>
        Public Shared ReadOnly Property SaleInvoice() As String
            Get
                Return ResourceManager.GetString("SaleInvoice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Sales invoices.
        '''</summary>
        Public Shared ReadOnly Property SalesInvoices() As String
            Get
                Return ResourceManager.GetString("SalesInvoices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Sample:.
        '''</summary>
        Public Shared ReadOnly Property SampleColon() As String
            Get
                Return ResourceManager.GetString("SampleColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save.
        '''</summary>
        Public Shared ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save All.
        '''</summary>
        Public Shared ReadOnly Property SaveAll() As String
            Get
                Return ResourceManager.GetString("SaveAll", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save as.
        '''</summary>
        Public Shared ReadOnly Property SaveAs() As String
            Get
                Return ResourceManager.GetString("SaveAs", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Save configuration in a folder on computer.
        '''</summary>
        Public Shared ReadOnly Property SaveConfigurationInAFolderOnComputer() As String
            Get
                Return ResourceManager.GetString("SaveConfigurationInAFolderOnComputer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Save configuration in the profile of each user.
        '''</summary>
        Public Shared ReadOnly Property SaveConfigurationInTheProfileOfEachUser() As String
            Get
                Return ResourceManager.GetString("SaveConfigurationInTheProfileOfEachUser", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save in the cloud.
        '''</summary>
        Public Shared ReadOnly Property SaveInTheCloud() As String
            Get
                Return ResourceManager.GetString("SaveInTheCloud", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save locally.
        '''</summary>
        Public Shared ReadOnly Property SaveLocally() As String
            Get
                Return ResourceManager.GetString("SaveLocally", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Save to server.
        '''</summary>
        Public Shared ReadOnly Property SaveToServer() As String
            Get
                Return ResourceManager.GetString("SaveToServer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scan document.
        '''</summary>
        Public Shared ReadOnly Property ScanDocument() As String
            Get
                Return ResourceManager.GetString("ScanDocument", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scatter.
        '''</summary>
        Public Shared ReadOnly Property Scatter() As String
            Get
                Return ResourceManager.GetString("Scatter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scatter charts at most allow three indicators in order to show the X. Axy, Y. Axis and Thickness..
        '''</summary>
        Public Shared ReadOnly Property ScatterChartsAtMostAllowThreeIndicatorsInOrderToShowTheXAxysYAxisAndThickness() As String
            Get
                Return ResourceManager.GetString("ScatterChartsAtMostAllowThreeIndicatorsInOrderToShowTheXAxysYAxisAndThickness", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scatter charts need at least two indicators in order to show the X. Axis and Y. Axis..
        '''</summary>
        Public Shared ReadOnly Property ScatterChartsNeedAtLeastTwoIndicatorsInOrderToShowTheXAxisAndYAxis() As String
            Get
                Return ResourceManager.GetString("ScatterChartsNeedAtLeastTwoIndicatorsInOrderToShowTheXAxisAndYAxis", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Schedule files.
        '''</summary>
        Public Shared ReadOnly Property ScheduleFiles() As String
            Get
                Return ResourceManager.GetString("ScheduleFiles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scheme.
        '''</summary>
        Public Shared ReadOnly Property [Scheme]() As String
            Get
                Return ResourceManager.GetString("Scheme", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Scientific.
        '''</summary>
        Public Shared ReadOnly Property Scientific() As String
            Get
                Return ResourceManager.GetString("Scientific", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Search.
        '''</summary>
        Public Shared ReadOnly Property Search() As String
            Get
                Return ResourceManager.GetString("Search", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Secondary.
        '''</summary>
        Public Shared ReadOnly Property Secondary() As String
            Get
                Return ResourceManager.GetString("Secondary", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Secondary languages:.
        '''</summary>
        Public Shared ReadOnly Property SecondaryLanguagesColon() As String
            Get
                Return ResourceManager.GetString("SecondaryLanguagesColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Secondary Y-Axis.
        '''</summary>
        Public Shared ReadOnly Property SecondaryYAxis() As String
            Get
                Return ResourceManager.GetString("SecondaryYAxis", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Secret key:.
        '''</summary>
        Public Shared ReadOnly Property SecretKeyColon() As String
            Get
                Return ResourceManager.GetString("SecretKeyColon", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a See objects that use this parameter.
        '''</summary>
        Public Shared ReadOnly Property SeeObjectThatUseThisParameter() As String
            Get
                Return ResourceManager.GetString("SeeObjectThatUseThisParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select a catalog with which to build your report.
        '''</summary>
        Public Shared ReadOnly Property SelectACatalogWithWhichToBuildYourReport() As String
            Get
                Return ResourceManager.GetString("SelectACatalogWithWhichToBuildYourReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Select a dimension.
        '''</summary>
        Public Shared ReadOnly Property SelectADimension() As String
            Get
                Return ResourceManager.GetString("SelectADimension", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select a directory.
        '''</summary>
        Public Shared ReadOnly Property SelectADirectory() As String
            Get
                Return ResourceManager.GetString("SelectADirectory", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select already existing document.
        '''</summary>
        Public Shared ReadOnly Property SelectAlreadyExistingDocument() As String
            Get
                Return ResourceManager.GetString("SelectAlreadyExistingDocument", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select an item.
        '''</summary>
        Public Shared ReadOnly Property SelectAnItem() As String
            Get
                Return ResourceManager.GetString("SelectAnItem", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select an item from the catalog.
        '''</summary>
        Public Shared ReadOnly Property SelectAnItemFromCatalog() As String
            Get
                Return ResourceManager.GetString("SelectAnItemFromCatalog", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select an object.
        '''</summary>
        Public Shared ReadOnly Property SelectAnObject() As String
            Get
                Return ResourceManager.GetString("SelectAnObject", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select business elements tahtwill be allowed to choosesw when asking the parameter.
        '''</summary>
        Public Shared ReadOnly Property SelectBusinessElementsTahtWillBeAllowedToChoosesWhenAskingTheParameter() As String
            Get
                Return ResourceManager.GetString("SelectBusinessElementsTahtWillBeAllowedToChoosesWhenAskingTheParameter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select catalog.
        '''</summary>
        Public Shared ReadOnly Property SelectCatalog() As String
            Get
                Return ResourceManager.GetString("SelectCatalog", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select Cronoserver folder.
        '''</summary>
        Public Shared ReadOnly Property SelectSydadexServerFolder() As String
            Get
                Return ResourceManager.GetString("SelectSydadexServerFolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Selected value in parameter causes recursion.Select another value.
        '''</summary>
        Public Shared ReadOnly Property SelectedValueInParameterCausesRecursionSelectAnotherValue() As String
            Get
                Return ResourceManager.GetString("SelectedValueInParameterCausesRecursionSelectAnotherValue", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Selected values.
        '''</summary>
        Public Shared ReadOnly Property SelectedValues() As String
            Get
                Return ResourceManager.GetString("SelectedValues", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Selected values uses this parameterSelect another value to avoid recursion.
        '''</summary>
        Public Shared ReadOnly Property SelectedValuesUsesThisParameterSelectAnotherValueToAvoidRecursion() As String
            Get
                Return ResourceManager.GetString("SelectedValuesUsesThisParameterSelectAnotherValueToAvoidRecursion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar to Select field.
        '''</summary>
        Public Shared ReadOnly Property SelectField() As String
            Get
                Return ResourceManager.GetString("SelectField", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select greater than or equal to.
        '''</summary>
        Public Shared ReadOnly Property SelectGreaterThanOrEqualTo() As String
            Get
                Return ResourceManager.GetString("SelectGreaterThanOrEqualTo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select less than or equal to.
        '''</summary>
        Public Shared ReadOnly Property SelectLessThanOrEqualTo() As String
            Get
                Return ResourceManager.GetString("SelectLessThanOrEqualTo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select local document.
        '''</summary>
        Public Shared ReadOnly Property SelectLocalDocument() As String
            Get
                Return ResourceManager.GetString("SelectLocalDocument", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select Location.
        '''</summary>
        Public Shared ReadOnly Property SelectLocation() As String
            Get
                Return ResourceManager.GetString("SelectLocation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select parameter in this query.
        '''</summary>
        Public Shared ReadOnly Property SelectParameterInThisQuery() As String
            Get
                Return ResourceManager.GetString("SelectParameterInThisQuery", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select parameter in this report.
        '''</summary>
        Public Shared ReadOnly Property SelectParameterInThisReport() As String
            Get
                Return ResourceManager.GetString("SelectParameterInThisReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select parameter in this sheet.
        '''</summary>
        Public Shared ReadOnly Property SelectParameterInThisSheet() As String
            Get
                Return ResourceManager.GetString("SelectParameterInThisSheet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select several.
        '''</summary>
        Public Shared ReadOnly Property SelectSeveral() As String
            Get
                Return ResourceManager.GetString("SelectSeveral", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the action type you want create.
        '''</summary>
        Public Shared ReadOnly Property SelectTheActionTypeYouWantCreate() As String
            Get
                Return ResourceManager.GetString("SelectTheActionTypeYouWantCreate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the catalog language.
        '''</summary>
        Public Shared ReadOnly Property SelectTheCatalogLanguage() As String
            Get
                Return ResourceManager.GetString("SelectTheCatalogLanguage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the columns to delete.
        '''</summary>
        Public Shared ReadOnly Property SelectTheColumnsToDelete() As String
            Get
                Return ResourceManager.GetString("SelectTheColumnsToDelete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the fact table of the new snowflake.
        '''</summary>
        Public Shared ReadOnly Property SelectTheFactTableOfTheNewSnowflake() As String
            Get
                Return ResourceManager.GetString("SelectTheFactTableOfTheNewSnowflake", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the file from which want import the report.
        '''</summary>
        Public Shared ReadOnly Property SelectTheFileFromWhichWantImportTheReport() As String
            Get
                Return ResourceManager.GetString("SelectTheFileFromWhichWantImportTheReport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the image file.
        '''</summary>
        Public Shared ReadOnly Property SelectTheImageFile() As String
            Get
                Return ResourceManager.GetString("SelectTheImageFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the job.
        '''</summary>
        Public Shared ReadOnly Property SelectTheJob() As String
            Get
                Return ResourceManager.GetString("SelectTheJob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the keys to delete.
        '''</summary>
        Public Shared ReadOnly Property SelectTheKeysToDelete() As String
            Get
                Return ResourceManager.GetString("SelectTheKeysToDelete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the report file.
        '''</summary>
        Public Shared ReadOnly Property SelectTheReportFile() As String
            Get
                Return ResourceManager.GetString("SelectTheReportFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the report to import.
        '''</summary>
        Public Shared ReadOnly Property SelectTheReportToImport() As String
            Get
                Return ResourceManager.GetString("SelectTheReportToImport", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the type.
        '''</summary>
        Public Shared ReadOnly Property SelectTheType() As String
            Get
                Return ResourceManager.GetString("SelectTheType", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Select the values to filter by.
        '''</summary>
        Public Shared ReadOnly Property SelectTheValuesToFilterBy() As String
            Get
                Return ResourceManager.GetString("SelectTheValuesToFilterBy", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
