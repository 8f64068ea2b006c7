' Copies a DataColumn's name, SQL type name and nullability into read-only properties at
' construction, so later changes to the column are not reflected.
Imports System.Data

Public Class FieldInfo
	Implements IFieldInfo

	Public ReadOnly Property Name As String Implements IFieldInfo.Name
	Public ReadOnly Property DataType As String Implements IFieldInfo.DataType
	Public ReadOnly Property IsNullable As Boolean Implements IFieldInfo.IsNullable

	Public Sub New(ByVal col As DataColumn)
		Me._Name = col.ColumnName
		Me._DataType = col.SqlType()
		Me._IsNullable = col.AllowDBNull
	End Sub
End Class
