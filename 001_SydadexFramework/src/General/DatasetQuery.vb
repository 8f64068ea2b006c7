' Shared lookups over ADO.NET DataTable schemas and relations, giving key tests by column and row
' traversal through child relations.
Namespace General
Public Class DatasetQuery

#Region "columns"

#Region "queries"

   ''' <summary>
   ''' Only the first primary-key column counts, so the second column of a composite key returns
   ''' False.
   ''' </summary>
   Public Shared Function EsColumnaPK(ByVal c As DataColumn) As Boolean
      Return c.Table.PrimaryKey.Length > 0 AndAlso c.Table.PrimaryKey(0) Is c
   End Function

   ''' <summary>
   ''' A column is a foreign key when it is the first child column of any parent relation.
   ''' TablaPadreDeColumnaFK returns that relation's parent table, or Nothing.
   ''' </summary>
   Public Shared Function EsColumnaFK(ByVal c As DataColumn) As Boolean
      Dim t As DataTable = c.Table
      Dim r As DataRelation
      For Each r In t.ParentRelations
         If r.ChildColumns(0) Is c Then Return True
      Next
      Return False
   End Function

   Public Shared Function TablaPadreDeColumnaFK(ByVal c As DataColumn) As DataTable
      Dim t As DataTable = c.Table
      Dim r As DataRelation
      For Each r In t.ParentRelations
         If r.ChildColumns(0) Is c Then Return r.ParentTable
      Next
      Return Nothing
   End Function

#End Region

#End Region

#Region "rows"

#Region "queries"

   ''' <summary>
   ''' Walks depth-first in pre-order, so each child row is followed by all its descendants before
   ''' its next sibling.
   ''' </summary>
   Public Function RowsDescentientes(ByVal r As DataRow) As IEnumerable(Of DataRow)
      Dim res As New List(Of DataRow)
      Dim cR As DataRelation
      For Each cR In r.Table.ChildRelations
         Dim rr As DataRow
         For Each rr In r.GetChildRows(cR)
            res.Add(rr)
            res.AddRange(RowsDescentientes(rr))
         Next
      Next
      Return res
   End Function

#End Region

#Region "getters"

   ''' <summary>
   ''' Returns -1 when the table has no primary key, and CInt throws if the key value can't be
   ''' converted.
   ''' </summary>
   Public Shared Function ObtenerID(ByVal Row As DataRow) As Integer
      Dim c As DataColumn
      For Each c In Row.Table.Columns
         If DatasetQuery.EsColumnaPK(c) Then
            Return CInt(Row(c))
         End If
      Next
      Return -1
   End Function

#End Region

#Region "binding"



#End Region

#End Region

End Class
End Namespace
