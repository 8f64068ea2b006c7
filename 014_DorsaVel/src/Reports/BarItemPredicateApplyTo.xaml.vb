' Code-behind for a bar item that turns a Predicate and a Report into a list of per-sheet
' commands. Both inputs are dependency properties whose change callbacks call the same rebuild, so
' they can be bound in either order. The rebuild sets the read-only SheetCommands from the
' predicate applied to the report's sheets, or clears it while either input is missing.
' FilterAllSheetsCommand applies the current predicate globally.
Imports System.Windows

Namespace Reports
Partial Public Class BarItemPredicateApplyTo


    Public Shared ReadOnly PredicateProperty As DependencyProperty =
             DependencyProperty.
                Register("Predicate",
                    GetType(Common.PredicateBase),
                    GetType(BarItemPredicateApplyTo),
                    New FrameworkPropertyMetadata(AddressOf OnPredicateChanged))

    Private Shared Sub OnPredicateChanged(bipat As BarItemPredicateApplyTo, e As DependencyPropertyChangedEventArgs)
        bipat.ChangeSheetCommands()
    End Sub

    Public Shared ReadOnly ReportProperty As DependencyProperty =
    DependencyProperty.
        Register("Report",
            GetType(Common.ICommonReport),
            GetType(BarItemPredicateApplyTo),
            New FrameworkPropertyMetadata(
                AddressOf OnReportChanged))
    Public Property Predicate As Common.PredicateBase
        Get
            Return CType(GetValue(PredicateProperty), Common.PredicateBase)
        End Get
        Set(ByVal value As Common.PredicateBase)
            SetValue(PredicateProperty, value)
        End Set
    End Property

    Private Shared Sub OnReportChanged(bipat As BarItemPredicateApplyTo, e As DependencyPropertyChangedEventArgs)
        bipat.ChangeSheetCommands()
    End Sub

    Public Property Report As Common.ICommonReport
        Get
            Return CType(GetValue(ReportProperty), Common.ICommonReport)
        End Get
        Set(ByVal value As Common.ICommonReport)
            SetValue(ReportProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Registered read-only, so only code holding this private key can write it. The public CLR
    ''' setter below writes through that key.
    ''' </summary>
    Private Shared ReadOnly SheetCommandsPropertyKey As DependencyPropertyKey =
        DependencyProperty.RegisterReadOnly("SheetCommands",
                                            GetType(IEnumerable(Of Comando)),
                                            GetType(BarItemPredicateApplyTo),
                                            New FrameworkPropertyMetadata()
                                            )

    Public Shared ReadOnly SheetCommandsProperty As DependencyProperty =
        SheetCommandsPropertyKey.DependencyProperty

    Public Property SheetCommands As IEnumerable(Of Comando)
        Get
            Return CType(GetValue(SheetCommandsProperty), IEnumerable(Of Comando))
        End Get
        Set(value As IEnumerable(Of Comando))
            SetValue(SheetCommandsPropertyKey, value)
        End Set
    End Property

    ''' <summary>ChangesSheetCommands</summary>
    Private Sub ChangeSheetCommands()
        ' The predicate, the report and the report's CommonSheets must all be present. Report?.
        ' covers a missing report. Each change replaces the list with a newly built one rather
        ' than updating it.
        If Predicate IsNot Nothing AndAlso Report?.CommonSheets IsNot Nothing Then
            SheetCommands = Predicate.NewSheetsAppliesToCommands(Report.CommonSheets)
        Else
            SheetCommands = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Created once per instance, but it reads Predicate only when run, so it follows later
    ''' changes. With no predicate it does nothing, and it has no predicate of its own, so it is
    ''' always enabled.
    ''' </summary>
    Public ReadOnly Property FilterAllSheetsCommand As New Comando(Sub() Predicate?.SetGlobal())

End Class
End Namespace
