Imports System.Reflection

''' <summary>
''' A record that a Database reads and writes.
''' </summary>
Public Interface IEntity
    ReadOnly Property State As DataRowState
End Interface

''' <summary>
''' A record of a Database: its public properties of simple types are the columns of the
''' entity's table, and those marked PrimaryKey identify it. Properties typed as another entity
''' are relations; they are not stored.
''' </summary>
Public MustInherit Class Entity
    Implements IEntity

    <NoSerialize>
    Public Property Database As Database

    <NoSerialize>
    Public Property State As DataRowState = DataRowState.Detached Implements IEntity.State

    Private Function ColumnProperties() As IEnumerable(Of PropertyInfo)
        Return Me.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance).
            Where(Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters.Length = 0 AndAlso IsColumnType(p.PropertyType))
    End Function

    Private Shared Function IsColumnType(type As Type) As Boolean
        type = If(Nullable.GetUnderlyingType(type), type)
        Return type.IsPrimitive OrElse type.IsEnum OrElse type Is GetType(String) OrElse type Is GetType(Date) OrElse type Is GetType(Decimal) OrElse type Is GetType(Guid)
    End Function

    Private Function PrimaryKeyProperties() As IEnumerable(Of PropertyInfo)
        Return ColumnProperties.Where(Function(p) p.IsDefined(GetType(PrimaryKeyAttribute), True))
    End Function

    ''' <summary>
    ''' Fills the properties from the columns of the same name, and leaves the entity Unchanged.
    ''' </summary>
    Friend Sub LoadData(row As DataRow)
        For Each p In ColumnProperties()
            If row.Table.Columns.Contains(p.Name) Then
                Dim value = row(p.Name)
                p.SetValue(Me, If(IsDBNull(value), Nothing, value))
            End If
        Next
        State = DataRowState.Unchanged
    End Sub

    ''' <summary>
    ''' Writes the pending change of this entity to its database: an insert, update or delete by
    ''' State. An added entity with an auto-increment key gets the key the database gave it.
    ''' </summary>
    Public Sub AcceptChanges()
        If State = DataRowState.Unchanged OrElse State = DataRowState.Detached Then Return
        Dim table As New DataTable(Me.GetType.TableNameOf)
        Dim autoKey = PrimaryKeyProperties.FirstOrDefault(Function(p) p.GetCustomAttribute(Of PrimaryKeyAttribute).AutoIncrement)
        For Each p In ColumnProperties()
            If State = DataRowState.Added AndAlso p Is autoKey Then Continue For
            table.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
        Next
        table.PrimaryKey = PrimaryKeyProperties.Where(Function(p) table.Columns.Contains(p.Name)).Select(Function(p) table.Columns(p.Name)).ToArray
        Dim row = table.NewRow
        For Each dc As DataColumn In table.Columns
            row(dc) = If(Me.GetType.GetProperty(dc.ColumnName).GetValue(Me), DBNull.Value)
        Next
        table.Rows.Add(row)
        If State <> DataRowState.Added Then
            row.AcceptChanges()
            If State = DataRowState.Deleted Then row.Delete() Else row.SetModified()
        End If
        Dim sentence = row.DataAdapterSentence(Database.Dialect)
        If autoKey IsNot Nothing AndAlso State = DataRowState.Added Then
            autoKey.SetValue(Me, Convert.ChangeType(Database.ExecuteNonQueryAndRetriveIdentity(sentence), If(Nullable.GetUnderlyingType(autoKey.PropertyType), autoKey.PropertyType)))
        Else
            Database.ExecuteNonQuery(sentence)
        End If
        If State = DataRowState.Deleted Then
            Database.RemoveEntity(Me)
            State = DataRowState.Detached
        Else
            State = DataRowState.Unchanged
        End If
    End Sub

    ''' <summary>
    ''' The property of an entity of the given type that points to an entity of this type.
    ''' </summary>
    Public Function ChildRelationOf(type As Type) As PropertyInfo
        Return type.GetProperties.First(Function(p) p.CanWrite AndAlso p.PropertyType.IsAssignableFrom(Me.GetType))
    End Function

    ''' <summary>
    ''' The entities of type T in this entity's database that hold its primary key in the columns of
    ''' the same names, and meet the filter.
    ''' </summary>
    Public Function Children(Of T As Entity)(filter As String) As IEnumerable(Of T)
        Dim keys = PrimaryKeyProperties.Select(Function(p) $"{p.Name.EncorchetaSiToca}={ExtensionesDeObject.SqlSerialize(p.GetValue(Me), Database.Dialect)}")
        Dim where = String.Join(" AND ", If(String.IsNullOrEmpty(filter), keys, keys.Concat({$"({filter})"})))
        Dim relation = ChildRelationOf(GetType(T))
        Dim result = Database.GetEntities(Of T)(where).ToList
        result.ForEach(Sub(child) relation.SetValue(child, Me))
        Return result
    End Function
End Class
