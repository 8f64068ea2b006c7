' Models a join between two catalog tables, given either by an ON predicate or by USING column
' lists for each side. Tables are resolved by alias in the attached Catalog. A join counts as
' backed by a foreign key when one table's key points at the other with exactly the USING columns.
' Verificar records that such a key guarantees integrity, runs Check against the catalog's
' effective data source, or clears the result, and raises RelacionVerificada according to the
' stored state.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Higher)>
Public Class JoinBase

    Implements ICommonJoin

#Region "Creation"

    Event RelacionVerificada As EventHandler

#End Region

    Property JoinSubtype As JoinSubType Implements ICommonJoin.JoinSubtype

    Property JoinType As JoinType Implements ICommonJoin.JoinType

    Property Predicate As IExpression Implements ICommonJoin.Predicate
        Get

            ' If either USING list has columns, the getter returns Nothing, so the join exposes
            ' USING columns or an ON expression but not both; the setter still keeps the value.
            If (Not Me.UsingColumnsTable1.IsNullOrEmpty) OrElse (Not Me.UsingColumnsTable2.IsNullOrEmpty) Then
                Return Nothing
            End If

            Return _Predicate

        End Get
        Set(value As IExpression)
            Me._Predicate = value
        End Set
    End Property

    Private _Predicate As IExpression

    Property UsingColumnsTable1 As IEnumerable(Of String) Implements ICommonJoin.UsingColumnsTable1


    Property UsingColumnsTable2 As IEnumerable(Of String) Implements ICommonJoin.UsingColumnsTable2

#Region "Verification"

    ReadOnly Property TieneError As Boolean Implements IJoinVerifiable.TieneError
        Get
            Return Me.EstaVerificado AndAlso Me.VerificationResult.ResultType
        End Get
    End Property

    ''' <summary>
    ''' Devuelve true en el caso de que la relación ya se haya verificado aunque, a lo mejor, el resultado de la verificación
    ''' ha sido excepción.
    ''' </summary>
    ReadOnly Property EstaVerificado As Boolean Implements IJoinVerifiable.EstaVerificado
        Get
            Return VerificationResult IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Devuelve la primera tabla (según el orden establecido en el diseñador)
    ''' </summary>
    Public Overridable Function Table1() As ITable Implements ICommonJoin.Table1
        ' Returns Nothing when no catalog is attached or no table alias is equivalent to
        ' TableAlias1; Table2 does the same with TableAlias2.
        Return Me.Catalog?.Tables.FirstOrDefault(Function(table) table.TableAlias.EsEquivalente(Me.TableAlias1))
    End Function

    Public Overridable Function Table2() As ITable Implements ICommonJoin.Table2
        Return Me.Catalog?.Tables.FirstOrDefault(Function(table) table.TableAlias.EsEquivalente(Me.TableAlias2))
    End Function

    Property TableAlias1 As String Implements IJoinVerifiable.TableAlias1

    Property TableAlias2 As String Implements IJoinVerifiable.TableAlias2

    <NoSerialize> Property Catalog As ICatalog Implements IJoinVerifiable.Catalog

    Property VerificationResult As JoinVerification Implements IJoinVerifiable.VerificationResult


    Property AvoidVerification As Boolean Implements IJoinVerifiable.AvoidVerification

    ''' <summary>
    ''' The reverse direction, a key from Table2 to Table1, is only tried when AvoidVerification is
    ''' set.
    ''' </summary>
    Private Function GetFKAnyDirection() As IForeignKey
        Dim fk = Me.GetFK
        If fk IsNot Nothing Then Return fk
        Return If(AvoidVerification, Me.GetInverseFK, Nothing)
    End Function

    Public Function IsUsingForeignKey() As Boolean
        Return Me.GetFKAnyDirection() IsNot Nothing
    End Function

    ''' <summary>
    ''' AndAlso binds tighter than OrElse, so a right join with a key qualifies, and an inner join
    ''' qualifies only when the key is not nullable.
    ''' </summary>
    Public Function IsReferencialIntegrityVerifiedByFK() As Boolean
        Return Me.IsUsingForeignKey AndAlso (
            (Me.JoinType = JoinType.RightJoin OrElse Me.JoinType = JoinType.Inner AndAlso Not Me.GetFKAnyDirection.IsNullable))
    End Function

    Protected Function GetFK() As IForeignKey
        Return Me.GetFK(False)
    End Function

    Private Function GetInverseFK() As IForeignKey
        Return Me.GetFK(True)
    End Function

    ''' <summary>
    ''' Scans the first table's foreign keys for one that references the second table and whose own
    ''' and referenced columns match the two USING lists. Example: orders with key (customer_id) to
    ''' customers (id), UsingColumnsTable1 {customer_id} and UsingColumnsTable2 {id}, returns that
    ''' key; inverse swaps both tables and lists.
    ''' </summary>
    Private Function GetFK(inverse As Boolean) As IForeignKey

        Dim firstTable As ICommonTable = Me.Table1()
        Dim secondTable As ICommonTable
        Dim usingTable1 As IEnumerable(Of String)
        Dim usingTable2 As IEnumerable(Of String)

        If Not inverse Then
            firstTable = Me.Table1()
            secondTable = Me.Table2()
            usingTable1 = Me.UsingColumnsTable1
            usingTable2 = Me.UsingColumnsTable2
        Else
            firstTable = Me.Table2()
            secondTable = Me.Table1()
            usingTable1 = Me.UsingColumnsTable2
            usingTable2 = Me.UsingColumnsTable1
        End If

        For Each fk In firstTable.ForeignKeys.EmptyIfNull
            If fk.ReferencedTableName.EsEquivalente(secondTable.TableName) AndAlso
             fk.ColumnNames.TieneLoMismo(usingTable1) AndAlso
             fk.ReferencedColumnNames.TieneLoMismo(usingTable2) Then
                Return fk
            End If
        Next

        Return Nothing
    End Function

    Public Sub Verificar() Implements IJoinVerifiable.Verificar

        Dim fire = False
        ' When verification is avoided, any stored result is dropped, and the event fires only if
        ' there was a result to drop.
        If Me.AvoidVerification Then
            fire = Me.VerificationResult IsNot Nothing
            Me.VerificationResult = Nothing
        Else
            If Me.IsReferencialIntegrityVerifiedByFK Then
                ' Results built here have no Duration, so repeated calls stay silent; it fires
                ' when there was no result or the previous one had a Duration.
                fire = Me.VerificationResult Is Nothing OrElse Me.VerificationResult.Duration.HasValue
                Me.VerificationResult = New JoinVerification(Language.Literals.ThisJoinHasReferentialIntegrityInTheDatabaseItsCorrectionIsAssured, ExecutionResultType.Correct, Nothing)
            Else
                ' In this branch the event always fires once Check's result is stored.
                fire = True
                Me.VerificationResult = Me.Check(Me.Catalog.Cast(Of ICommonCatalog).DataSourceEfectivo)
            End If
        End If
        If fire Then RaiseEvent RelacionVerificada(Me, EventArgs.Empty)
    End Sub

#End Region

End Class
