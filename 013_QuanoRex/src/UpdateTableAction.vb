' Engine action that refreshes one Excel table from its Sydadex query. Invoke gets a schema and
' data from one of two sources: XML built from the local catalog, or URLs from a Sydadex server.
' It then adds an XML map from the schema, lines the table's columns up with the query's columns,
' binds them to the new map in place of the old one, and imports the data. Last, it binds the map
' to the query and catalog location and refreshes the pivot tables and Power Pivot connections
' that use the table.
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports System.Linq

Imports Sydadex.Sql
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Classes
Imports System.Runtime.CompilerServices
Imports Sydadex.Utils

Public Class UpdateTableAction
    Inherits EngineAction
    Public Property Table As ListObject
    Public Property Consulta As Query

    Private _CatalogWithLocation As CatalogWithLocation
    Public Property CatalogWithLocation As CatalogWithLocation
        Get
            Return _CatalogWithLocation
        End Get
        Set
            _CatalogWithLocation = Value
        End Set

    End Property

    Public ReadOnly Property Catalog As ICommonCatalog
        Get
            Return CatalogWithLocation.Catalog
        End Get
    End Property

    Public ReadOnly Property CatalogLocation As IReadableFileLocation
        Get
            Return CatalogWithLocation.Location
        End Get
    End Property

    Public Sub New(ByVal t As ListObject, ByVal consulta As Query, cl As CatalogWithLocation)
        Me.Table = t
        Me.Consulta = consulta
        Me.CatalogWithLocation = cl
    End Sub

    Protected Overrides Sub Invoke(ByVal jobEngine As EngineContext, ByVal logger As SydadexLogger)
        If CatalogWithLocation.IsDataSourceSydadexServer Then
            UpdateTableFromSydadexServer()
        Else
            UpdateTableFromLocalCatalog()
        End If


        ' Runs after either branch has replaced the table's map, so the query and location are
        ' bound onto the new map.
        Table.XmlMap.ActualizarBinding(Consulta, CatalogLocation)
        ActualizarPivotTablesVinculadas()
        ActualizarPowerPivotVinculadas()

    End Sub

    Private Sub UpdateTableFromLocalCatalog()
        Dim dt = CatalogWithLocation.ExecuteSelect(Consulta.SydadexSqlSinGuids)
        ' The map comes from a schema-only XML rendering of the result. The data is imported once
        ' the columns are mapped, and the True argument overwrites the existing cells.
        Dim newMap = Table.Workbook.XmlMaps.Add(dt.ToXmlString(SchemaMode.OnlySchema))
        ActualizarEstructuraYMapeos(newMap)
        newMap.ImportXml(dt.ToXmlString(SchemaMode.OnlyData), True)
    End Sub

    Private Sub UpdateTableFromSydadexServer()
        Dim sydadexSql = Consulta.SydadexSqlSinGuids
        Dim schemaUrl = Catalog.GetDataUrl(sydadexSql, SchemaMode.OnlySchema).ToString
        Dim dataUrl = Catalog.GetDataUrl(sydadexSql, SchemaMode.OnlyData).ToString
        Dim wb = Table.Workbook
        Dim map = AddMap(wb, schemaUrl)
        ActualizarEstructuraYMapeos(map)
        map.Import(dataUrl, True)
    End Sub

    Private Function AddMap(wb As Workbook, schemaUrl As String) As XmlMap
        Try
            Return wb.XmlMaps.Add(schemaUrl)

        Catch ex As Exception
            Throw New SydadexException(String.Format(Literals.CouldNotReadOrAddTheXmlSchemaOfTheTable, schemaUrl), ex)
        End Try

    End Function

    Private Sub ActualizarEstructuraYMapeos(ByVal newMap As XmlMap)
        Dim oldXmlMap = Table.XmlMap
        ' The name is read before ActualizarMapeos removes the old map, and is then given to the
        ' new map, so the table keeps the same map name.
        Dim mapName = oldXmlMap.Name
        Dim columnasPersonalizadas = ActualizarEstructura()
        ActualizarMapeos(Table, Consulta, oldXmlMap, newMap, columnasPersonalizadas)
        newMap.Name = mapName
    End Sub

    Private Sub ActualizarPivotTablesVinculadas()
        Dim wb As Workbook = Table.Workbook
        For Each pivotTalbe As PivotTable In wb.AllPivotTables
            Dim sourceDataTable As String
            Try
                sourceDataTable = pivotTalbe.SourceData
            Catch ex As Exception
                sourceDataTable = Nothing
            End Try
            ' A pivot table whose source can't be read counts as unrelated. A match means its
            ' SourceData equals the table name.
            If Me.Table.Name.Equals(sourceDataTable) Then pivotTalbe.RefreshTable()
        Next

    End Sub

    Private Sub ActualizarPowerPivotVinculadas()
        Dim wb = Table.Workbook
        For Each conn As WorkbookConnection In wb.Connections
            Dim tables As ModelTables
            Try
                tables = conn.ModelTables
            Catch ex As Exception
                tables = Nothing
            End Try
            If tables IsNot Nothing Then
                For Each powerPivotTable As ModelTable In tables
                    If Me.Table.Name.Equals(powerPivotTable.Name) Then
                        conn.Refresh()
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Function ActualizarEstructura() As List(Of ListColumn)
        ' excelIndex counts the query columns already matched and is zero-based. indexTable walks
        ' the table's columns and is one-based. Custom columns advance only indexTable.
        Dim excelIndex = 0
        Dim indexTable = 1
        Dim columnasPersonalizadas As New List(Of ListColumn)
        Do While indexTable <= Me.Table.ListColumns.Count
            Dim column = Me.Table.ListColumns(indexTable)
            If column.XPath.Value Is Nothing Then
                columnasPersonalizadas.Add(column)
            Else
                If excelIndex >= Me.Consulta.Columns.Count Then
                    ' Mapped columns left over after every query column is matched are deleted.
                    ' indexTable steps back because the next column slides into this position.
                    column.Delete()
                    indexTable -= 1
                Else
                    Dim consultaColumn = Me.Consulta.Columns(excelIndex)
                    If Not column.Name.Equals(consultaColumn.Alias) Then
                        ' A column whose name matches no query alias is deleted, unless it is the
                        ' table's only column. Stepping both indices back checks the same position
                        ' against the same query column again.
                        If Me.Table.ListColumns.Count > 1 AndAlso Me.Consulta.Columns.Where(Function(c) c.Alias.Equals(column.Name)).FirstOrDefault Is Nothing Then
                            column.Delete()
                            excelIndex -= 1
                            indexTable -= 1
                        Else
                            ' Otherwise the column named like the expected alias is moved to the
                            ' expected position, or created there. For example, with table A, B
                            ' and query B, A, B is moved before A, and the next pass finds A
                            ' matching.
                            Dim columOfTheTable = (From listColumn As ListColumn In Me.Table.ListColumns Where listColumn.Name.Equals(consultaColumn.Alias)).FirstOrDefault()
                            If columOfTheTable Is Nothing Then
                                Me.Table.NuevaColumna(consultaColumn, excelIndex)
                            Else
                                columOfTheTable.MoverA(excelIndex)
                            End If

                        End If
                    End If
                End If
                excelIndex += 1
            End If
            indexTable += 1
        Loop

        ' Adds the query columns that are still missing after the existing ones. For example, with
        ' three table columns, one custom, and four query columns, i runs from 2 to 3 and the new
        ' columns go to zero-based positions 3 and 4.
        For i = Me.Table.ListColumns.Count - columnasPersonalizadas.Count To Me.Consulta.Columns.Count - 1
            Me.Table.NuevaColumna(Me.Consulta.Columns(i), i + columnasPersonalizadas.Count)
        Next
        Return columnasPersonalizadas
    End Function

    Private Sub ActualizarMapeos(table As ListObject, consulta As Query, oldXmlMap As XmlMap, newXmlMap As XmlMap, columnasPersonalizadas As IEnumerable(Of ListColumn))

        If oldXmlMap IsNot Nothing Then table.Workbook.RemoveXmlMap(oldXmlMap)

        Dim indexOrigin As Integer = 0
        For Each column As ListColumn In table.ListColumns
            Dim queryColumn As QueryColumn = Nothing
            ' Any failure for a column, including an index past the last query column, is
            ' swallowed, and the loop goes on with the next column.
            Try
                queryColumn = consulta.Columns(indexOrigin)
                ' Custom columns are skipped without advancing indexOrigin, so the query columns
                ' pair in order with the mapped columns only.
                If columnasPersonalizadas.Contains(column) Then Continue For
                column.DataBodyRange.Clear()
                column.XPath.Clear()
                column.Range.PrimeraCelda().Value = column.Name
                column.XPath.SetValue(newXmlMap,
                                       String.Format("/Root/{0}/{1}", "result", queryColumn.AliasInterno.ReplaceSpecialCharsOnXmlMap), Nothing, True)
                indexOrigin += 1
            Catch
            End Try

        Next

    End Sub


End Class
