' Describes a foreign key by its name, its local column names, the referenced table and its
' columns, nullability, and the update and delete rule text. ToString returns only the name.
Imports System.Collections.Generic

Public Class ForeignKey
	Implements IForeignKey

	Public Property Name As String Implements IForeignKey.Name
    Public Property ReferencedTableName As String Implements IForeignKey.ReferencedTableName
    Public Property ColumnNames As IEnumerable(Of String) Implements IForeignKey.ColumnNames
    Public Property ReferencedColumnNames As IEnumerable(Of String) Implements IForeignKey.ReferencedColumnNames
    Public Property IsNullable As Boolean Implements IForeignKey.IsNullable
    Public Property UpdateRule As String Implements IForeignKey.UpdateRule
    Public Property DeleteRule As String Implements IForeignKey.DeleteRule

    Public Sub New()
	End Sub

	''' <summary>
	''' The arguments run name, local columns, referenced table, referenced columns, which differs
	''' from the order the properties are declared in. Both sequences are stored as the given
	''' references, so later changes to the caller's collections show through.
	''' </summary>
	Public Sub New(ByVal name As String, ByVal tableColumns As IEnumerable(Of String), ByVal referencedTableName As String, ByVal referencedColumns As IEnumerable(Of String), ByVal isNullable As Boolean, ByVal updateRule As String, ByVal deleteRule As String)
		Me.Name = name
		Me.ColumnNames = tableColumns
		Me.ReferencedTableName = referencedTableName
		Me.ReferencedColumnNames = referencedColumns
		Me.IsNullable = isNullable
		Me.UpdateRule = updateRule
        Me.DeleteRule = deleteRule
    End Sub

	Public Overrides Function ToString() As String
		Return Name
    End Function

End Class
