' Loads and saves the tables of an ADO.NET DataSet against SQL Server, using one
' SqlServerTableAdapter per DataTable. It also compares that DataSet's structure with the server
' schema to produce a synchronization script. Saving walks rows parent-first for inserts and
' updates and child-first for deletes, and UpdateRow recovers from some failures by checking
' whether the row exists in the database. For structure, Problemas reads column and constraint
' rows into a dsSchema, builds a TablaSQL per DataTable (which builds a CampoSQL per column) and
' gathers ProblemaSQL entries; ScriptSincronizacion flattens them into lines and
' SincronizarEstructura runs those lines in batches split at GO.
Imports System.IO
Imports System.Text

Public Class SqlServerDatasetAdapter
    ''' <summary>
    ''' Shared by every table adapter, query and schema fill in this class; EjecutarNonQuery opens
    ''' it when it is closed and leaves it open.
    ''' </summary>
    Public Connection As SqlClient.SqlConnection
    ''' <summary>
    ''' Kept apart from Connection because SincronizarEstructura hands the raw string to
    ''' ConexionInfo instead of reusing the connection object.
    ''' </summary>
    Public ConnString As String
    ''' <summary>
    ''' Target structure for EstructuraSincronizada, ScriptSincronizacion and SincronizarEstructura;
    ''' only the second constructor sets it, so those methods need that constructor.
    ''' </summary>
    Friend DataSetEsperado As DataSet
    ''' <summary>
    ''' Keyed by DataTable instance, not by name, so a cloned table such as the one in
    ''' BorraEnCascada gets its own adapter entry.
    ''' </summary>
    Private _DicAdaptadores As New Dictionary(Of DataTable, SqlServerTableAdapter)

    Sub New(ByVal connectionString As String)
        Me.ConnString = connectionString
        Connection = New SqlClient.SqlConnection(connectionString)
    End Sub
    Sub New(ByVal connectionString As String, ByVal miDataSetEsperado As DataSet)
        Me.New(connectionString)
        DataSetEsperado = miDataSetEsperado
    End Sub

    Public Sub GuardarCambios(ByVal t As DataTable)
        ' Rows are copied to an array first because saving a deleted row, or the Rows.Remove in
        ' UpdateRow, takes rows out of t.Rows, and that would break a live enumeration.
        For Each r As DataRow In (From fila As DataRow In t.Rows).ToArray
            GuardarCambios(r)
        Next
    End Sub

    ''' <summary>
    ''' Inserts and updates go parent-first and deletes go child-first, so foreign keys hold at
    ''' every step. Example: an Added parent with an Added child inserts the parent and then the
    ''' child; a Deleted parent with a Deleted child sends the child's delete first, and the
    ''' parent's delete at the end of this call.
    ''' </summary>
    Public Sub GuardarCambios(ByVal r As DataRow)
        If r.RowState = DataRowState.Added Or r.RowState = DataRowState.Modified Then
            UpdateRow(r)
        End If

        ' Guardamos los cambios en cascada
        For Each rel As DataRelation In r.Table.ChildRelations
            'Si la fila está borrada no le afecta a las hijas
            If r.RowState <> DataRowState.Deleted Then
                ' Walks current children recursively, including Unchanged ones, so changes deeper
                ' in the tree are still reached.
                For Each rowHija In r.GetChildRows(rel)
                    GuardarCambios(rowHija)
                Next
            End If
            ' Deleted children no longer show up under the current version, so the Original
            ' version is searched to reach them; only those Deleted rows are saved here.
            For Each rowHija In r.GetChildRows(rel, DataRowVersion.Original)
                If rowHija.RowState = DataRowState.Deleted Then
                    GuardarCambios(rowHija)
                End If
            Next
        Next

        ' Sent last, after all descendants have had their own deletes sent.
        If r.RowState = DataRowState.Deleted Then
            UpdateRow(r)
        End If
    End Sub

    ''' <summary>
    ''' Creates the adapter lazily on the first request for a table and reuses it afterwards.
    ''' </summary>
    Private Function DicAdaptadores(ByVal t As DataTable) As SqlServerTableAdapter
        If Not _DicAdaptadores.ContainsKey(t) Then
            _DicAdaptadores.Add(t, New SqlServerTableAdapter(t, Connection))
        End If
        Return _DicAdaptadores(t)
    End Function

    ''' <summary>
    ''' excepto is compared by reference, so only that exact DataTable instance is skipped.
    ''' </summary>
    Public Sub FillTodoExcepto(ByVal ds As DataSet, ByVal excepto As DataTable)
        ' Turning constraints off lets tables fill in collection order even when a child loads
        ' before its parent; setting them back to True re-checks every row and throws if any
        ' relation or key is broken.
        ds.EnforceConstraints = False
        For Each t As DataTable In ds.Tables
            If t IsNot excepto Then
                FillTabla(t)
            End If
        Next
        ds.EnforceConstraints = True
    End Sub

    Public Sub FillTodo(ByVal ds As DataSet)
        ds.EnforceConstraints = False
        For Each t As DataTable In ds.Tables
            FillTabla(t)
        Next
        ds.EnforceConstraints = True
    End Sub

    Public Sub FillTabla(ByVal t As DataTable)
        DicAdaptadores(t).Fill()
    End Sub

    ''' <summary>
    ''' Sends one row through its table's adapter. A failure whose InnerException is exactly a
    ''' SqlException or DBConcurrencyException (matched by GetType equality, so subclasses do not
    ''' count) is handled by row state; every other failure is rethrown.
    ''' </summary>
    Public Sub UpdateRow(ByVal r As DataRow)
        Try
            DicAdaptadores(r.Table).Update(r)
        Catch ex As Exception
            Dim tiposEsperados As Type() = New Type() {GetType(SqlClient.SqlException), GetType(DBConcurrencyException)}
            If ex.InnerException IsNot Nothing AndAlso tiposEsperados.Contains(ex.InnerException.GetType) Then
                ' A failed update of a row missing from the database becomes an insert. Because
                ' other Modified rows may also be missing (for example its parent), every such row
                ' in the whole DataSet is converted before the retry.
                If r.RowState = DataRowState.Modified Then
                    ' Si la fila que se va a modificar no existe en la BD, es un Add
                    If Not ExisteEnBD(r) Then
                        For Each r2 In RowsModificadas(r.Table.DataSet)
                            If Not ExisteEnBD(r2) Then
                                ' AcceptChanges is needed first because SetAdded only works on
                                ' Unchanged rows.
                                r2.AcceptChanges()
                                r2.SetAdded()
                            End If
                        Next
                        ' Retried as Added; if that insert fails again, the Added branch below
                        ' handles it.
                        UpdateRow(r)
                    Else
                        ' Si la fila afectada está en la BD sólo teníamos que aceptar los cambios
                        r.AcceptChanges()
                    End If

                ElseIf r.RowState = DataRowState.Deleted Then
                    ' Si no existía, no pasa nada, 
                    ' y si ya no existe, también, porque la habían borrado en cascada
                    r.RejectChanges()
                    ' RejectChanges has just brought the row back to Unchanged, so its values can
                    ' be read; any database copy and its descendants are removed through a cloned
                    ' DataSet, and Rows.Remove then drops the local row without another database
                    ' call.
                    If ExisteEnBD(r) Then BorraEnCascada(r)
                    r.Table.Rows.Remove(r)
                ElseIf r.RowState = DataRowState.Added Then
                    ' When the failed insert left no row in the database, the row and all its
                    ' descendants are marked Unchanged, so later saves do not send them again.
                    If Not ExisteEnBD(r) Then
                        r.AcceptChanges()
                        For Each descendiente In FilasDescendientes(r)
                            descendiente.AcceptChanges()
                        Next
                    Else
                        ' The key already exists, so the failure is not one this method recovers
                        ' from.
                        Throw ex ' Es un clave duplicada por otra razón
                    End If
                Else
                    Throw ex
                End If
            Else
                Throw ex
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Collects Modified rows from every table of the DataSet, in table order.
    ''' </summary>
    Private Function RowsModificadas(ByVal ds As DataSet) As IEnumerable(Of DataRow)
        Dim lista As New List(Of DataRow)
        For Each t As DataTable In ds.Tables
            lista.AddRange((From r As DataRow In t.Rows Where r.RowState = DataRowState.Modified).ToList)
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Deletes a row and its database descendants depth-first, working on a copy so the original
    ''' DataSet is left alone. Example: a parent P with database children C1 and C2 deletes C1, then
    ''' C2, then P.
    ''' </summary>
    Private Sub BorraEnCascada(ByVal r As DataRow)
        ' Clone copies tables and relations but no rows; constraints are switched off so the
        ' single imported row needs no parent.
        Dim t As DataTable = r.Table.DataSet.Clone.Tables(r.Table.TableName)
        t.DataSet.EnforceConstraints = False
        t.ImportRow(r)
        Dim r2 As DataRow = t.Rows(0)

        For Each rel As DataRelation In r2.Table.ChildRelations
            ' Loads the whole child table from the database into the clone, so GetChildRows sees
            ' the children that exist in the database, not only those in the caller's DataSet.
            FillTabla(rel.ChildTable)
            For Each rHija In r2.GetChildRows(rel)
                ' Each child is imported again into a fresh clone by the recursive call, so its
                ' own children are loaded the same way.
                BorraEnCascada(rHija)
            Next
        Next
        r2.Delete()
        ' Uses the adapter registered for the cloned table, which is created on first use.
        DicAdaptadores(t).Update(r2)
    End Sub

    ''' <summary>
    ''' Treats the first column as the key. It returns True only when exactly one database row
    ''' matches that value; zero or several matches give False. Callers read the current value,
    ''' which is why the Deleted branch of UpdateRow calls RejectChanges first.
    ''' </summary>
    Private Function ExisteEnBD(ByVal r As DataRow) As Boolean
        ' Averigua si existe la fila en la BBDD
        Dim c As DataColumn = r.Table.Columns(0)
        Dim sql As String = String.Format("SELECT * FROM {0} WHERE {1}=@valor", r.Table.TableName, c.ColumnName)
        Dim da As New SqlClient.SqlDataAdapter(sql, Me.Connection)
        da.SelectCommand.Parameters.AddWithValue("@valor", r(c))
        Dim resultado As New DataTable("resultado")
        da.Fill(resultado)
        Return resultado.Rows.Count = 1
    End Function

    ''' <summary>
    ''' Depth-first list with the root first. Self-relations are skipped so a table that points to
    ''' itself does not recurse forever, and a table reached through two relations appears twice.
    ''' </summary>
    Public Function TablasDescendientes(ByVal dt As DataTable) As IEnumerable(Of DataTable)
        Dim l As New List(Of DataTable)
        ' Introduzco la tabla raiz
        l.Add(dt)
        For Each rel As DataRelation In dt.ChildRelations
            If rel.ChildTable IsNot dt Then
                l.AddRange(TablasDescendientes(rel.ChildTable))
            End If
        Next
        Return l
    End Function

    ''' <summary>
    ''' Pre-order list of all descendants of r, not including r itself, following current child rows
    ''' through every child relation.
    ''' </summary>
    Friend Function FilasDescendientes(ByVal r As DataRow) As List(Of DataRow)
        Dim lista As New List(Of DataRow)
        Dim t As DataTable = r.Table
        For Each rel As DataRelation In t.ChildRelations
            For Each r2 In r.GetChildRows(rel)
                lista.Add(r2)
                lista.AddRange(FilasDescendientes(r2))
            Next
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Sends every pending change of the table in one adapter call, with no cascade ordering and no
    ''' recovery.
    ''' </summary>
    Public Sub UpdateTable(ByVal t As DataTable)
        DicAdaptadores(t).Update(t)
    End Sub

    Public Sub EjecutarNonQuery(ByVal sql As String)
        Dim cm As New SqlClient.SqlCommand(sql, Connection)
        ' Opens the shared connection only when it is Closed; a connection in any other state is
        ' used as it is.
        If cm.Connection.State = ConnectionState.Closed Then
            cm.Connection.Open()
        End If
        cm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Timeout is in seconds and applies only to this SELECT; Fill opens and closes the connection
    ''' itself when it starts out closed.
    ''' </summary>
    Public Function EjecutarQuery(ByVal sql As String, ByVal Timeout As Integer) As DataTable
        Dim da As New SqlClient.SqlDataAdapter(sql, Me.Connection)
        da.SelectCommand.CommandTimeout = Timeout
        Dim t As New DataTable("resultado")
        da.Fill(t)
        Return t
    End Function

    Public Function EjecutarQuery(ByVal sql As String) As DataTable
        ' 30 seconds, the same as the SqlCommand default.
        Return EjecutarQuery(sql, 30)
    End Function

    ''' <summary>
    ''' Compares one DataTable with the schema rows. The constructor sorts each column into missing,
    ''' extra, key or type-error lists once, and the Problemas* methods turn those lists into
    ''' ProblemaSQL entries.
    ''' </summary>
    Private Class TablaSQL
        Private Tabla As DataTable
        Private dsBingo As DataSet
        Private dsSchema As dsSchema
        Private ColumnasQueFaltan As New List(Of CampoSQL)
        Private ColumnasQueSobran As New List(Of dsSchema.A_COLUMNSRow)
        Private PKQueFaltan As New List(Of CampoSQL)
        Private PKQueSobran As New List(Of CampoSQL)
        Friend FKQueFaltan As New List(Of CampoSQL)
        Friend FKQueSobran As New List(Of CampoSQL)
        Private ColumnasConErroresDeTipo As New List(Of CampoSQL)

        Sub New(ByVal t As DataTable, ByVal ds As DataSet, ByVal dss As dsSchema)
            Tabla = t
            Me.dsBingo = ds
            Me.dsSchema = dss

            ' A single column can land in several lists, for example both PKQueFaltan and
            ' ColumnasConErroresDeTipo.
            For Each c As DataColumn In Tabla.Columns
                Dim sqlCol As New CampoSQL(c, dsBingo, dsSchema)
                If sqlCol.FaltaPK Then PKQueFaltan.Add(sqlCol)
                If sqlCol.FaltaFK Then FKQueFaltan.Add(sqlCol)
                If sqlCol.SobraPK Then PKQueSobran.Add(sqlCol)
                If sqlCol.SobraFK Then FKQueSobran.Add(sqlCol)
                ' Type, length and nullability checks only run for columns that exist in the
                ' database; ErrorDeTipo returns Nothing when everything matches.
                If sqlCol.ExisteEnBD Then
                    If sqlCol.ErrorDeTipo IsNot Nothing Then ColumnasConErroresDeTipo.Add(sqlCol)
                Else
                    ColumnasQueFaltan.Add(sqlCol)
                End If
            Next

            ' Database columns of this table that the DataTable lacks are kept as schema rows,
            ' because there is no DataColumn to wrap them in a CampoSQL.
            For Each r As dsSchema.A_COLUMNSRow In Me.dsSchema.A_COLUMNS.Rows
                If r.TABLE_NAME = Tabla.TableName Then
                    If Not Tabla.Columns.Contains(r.COLUMN_NAME) Then
                        ColumnasQueSobran.Add(r)
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' A table counts as existing if at least one column row carries its name.
        ''' </summary>
        Private Function ExisteEnBD() As Boolean
            For Each r As dsSchema.A_COLUMNSRow In dsSchema.A_COLUMNS.Rows
                If r.TABLE_NAME = Tabla.TableName Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' A missing table yields its CREATE TABLE plus key problems; an existing one yields column
        ''' and key problems. Foreign-key problems are collected separately by the outer Problemas,
        ''' after every table.
        ''' </summary>
        Public Function Problemas() As IEnumerable(Of ProblemaSQL)
            Dim lista As New List(Of ProblemaSQL)
            If Not ExisteEnBD() Then
                lista.Add(New ProblemaSQL(String.Format("No existe la tabla {0}", Tabla.TableName), CreateTable()))
                lista.AddRange(ProblemasPrimaryKey())
            Else
                lista.AddRange(ProblemasDeCampos())
                lista.AddRange(ProblemasPrimaryKey())
            End If
            Return lista
        End Function

        Private Function CreateTable() As String
            Dim s As New System.Text.StringBuilder
            s.AppendLine(String.Format("CREATE TABLE dbo.{0} (", Tabla.TableName))
            For Each c As DataColumn In Tabla.Columns
                Dim campoE As New CampoSQL(c, dsBingo, dsSchema)
                ' Decides the trailing comma. Example: with three columns, indexes 0 and 1 get a
                ' comma and index 2 does not.
                Dim lastOne As Boolean = (Tabla.Columns.IndexOf(c) = (Tabla.Columns.Count - 1))
                s.AppendLine(String.Format("  {0} {1}{2}", campoE.ColumnName(), campoE.FullType(), IIf(lastOne, "", ",")))
            Next
            Return s.ToString.TrimEnd(","c) + ")"
        End Function

        Private Function DropColumn(ByVal r As dsSchema.A_COLUMNSRow) As String
            Return String.Format("ALTER TABLE {0} DROP COLUMN {1}", r.TABLE_NAME, r.COLUMN_NAME)
        End Function

        Private Function ProblemasPrimaryKey() As IEnumerable(Of ProblemaSQL)
            'Si la tabla ya existe, TODO lo anterior funcionaría aunque la base de datos no fuera SQLSERVER
            'Pero esto sólo funciona en SQLSERVER

            ' Si la tabla no existe, las dos listas están vacías y no se analizan
            Dim lista As New List(Of ProblemaSQL)
            'Falta pk
            If PKQueFaltan.Count <> 0 Then
                ' One missing key column uses CampoSQL.AddPrimaryKey; several are combined into a
                ' single composite constraint. Example: columns A and B give PK_T PRIMARY KEY
                ' CLUSTERED (A,B).
                If PKQueFaltan.Count = 1 Then
                    Dim c As CampoSQL = PKQueFaltan.First
                    lista.Add(New ProblemaSQL(String.Format("El campo {0} debería ser PRIMARY KEY", c.TableColumnName()), c.AddPrimaryKey))
                Else
                    'Múltiples campos PK
                    Dim strCampos As String = String.Join(",", (From c1 In PKQueFaltan Select c1.ColumnName()))
                    Dim SQL As String = String.Format("ALTER TABLE {0} ADD CONSTRAINT PK_{0} PRIMARY KEY CLUSTERED ({1})", Tabla.TableName, strCampos)
                    lista.Add(New ProblemaSQL(String.Format("Los campos {1} deberían ser PRIMARY KEY en {0}", Tabla.TableName, strCampos), SQL))
                End If
            End If

            ' An extra primary key gets no SQL, so it is reported for manual handling.
            For Each c3 As CampoSQL In PKQueSobran
                lista.Add(New ProblemaSQL(String.Format("Sobra el PRIMARY KEY del campo {0}", c3.TableColumnName())))
            Next
            Return lista
        End Function

        Friend Function ProblemasForeignKey() As IEnumerable(Of ProblemaSQL)
            Dim lista As New List(Of ProblemaSQL)
            For Each c As CampoSQL In FKQueFaltan
                lista.Add(New ProblemaSQL(String.Format("El campo {0} debería ser FOREIGN KEY", c.TableColumnName()), c.AddForeignKey))
            Next
            For Each c As CampoSQL In FKQueSobran
                lista.Add(New ProblemaSQL(String.Format("Sobra el FOREIGN KEY del campo {0}", c.TableColumnName())))
            Next
            Return lista
        End Function

        ''' <summary>
        ''' Every constraint on an extra column is dropped before the column itself, because SQL
        ''' Server refuses to drop a column that a constraint still depends on.
        ''' </summary>
        Friend Function ProblemasDeCamposQueSobran() As IEnumerable(Of ProblemaSQL)
            Dim lista As New List(Of ProblemaSQL)
            For Each c In ColumnasQueSobran
                'Pasar el código relacionado con al FK o PK, ya se comprueba en la Tabla que la relacionó
                Dim fks = (From rr As dsSchema.A_CONSTRAINTSRow In Me.dsSchema.A_CONSTRAINTS.Rows Where rr.COLUMN_NAME = c.COLUMN_NAME And rr.TABLE_NAME = c.TABLE_NAME).ToList
                For Each constraint In fks
                    lista.Add(New ProblemaSQL(String.Format("Sobre FK de {0}.{1}", constraint.TABLE_NAME, constraint.COLUMN_NAME),
                                              String.Format("ALTER TABLE {0} DROP CONSTRAINT {1}", constraint.TABLE_NAME, constraint.CONSTRAINT_NAME)))
                Next
                lista.Add(New ProblemaSQL(String.Format("Sobra la columna {0}.{1}", Tabla.TableName, c.COLUMN_NAME), Me.DropColumn(c)))
            Next
            Return lista
        End Function

        ''' <summary>
        ''' Missing columns come first, then type problems, matching the order of the lists built in
        ''' the constructor.
        ''' </summary>
        Friend Function ProblemasDeCampos() As IEnumerable(Of ProblemaSQL)
            Dim lista As New List(Of ProblemaSQL)
            For Each c As CampoSQL In ColumnasQueFaltan
                lista.Add(New ProblemaSQL(String.Format("Falta el campo {0}", c.TableColumnName()), c.AddColumn()))
            Next
            For Each c As CampoSQL In ColumnasConErroresDeTipo
                lista.Add(c.ErrorDeTipo)
            Next
            Return lista
        End Function

    End Class

    ''' <summary>
    ''' Wraps one DataColumn together with its matching A_COLUMNS row, if there is one, and derives
    ''' the SQL type, DDL and comparison results from the two.
    ''' </summary>
    Private Class CampoSQL
        Private Column As DataColumn
        Private dsBingo As DataSet
        Private dsSchema As dsSchema
        Private ColInfo As dsSchema.A_COLUMNSRow
        Sub New(ByVal c As DataColumn, ByVal ds As DataSet, ByVal dss As dsSchema)
            Column = c
            dsBingo = ds
            dsSchema = dss
            ' A view sorted by TABLE_NAME,COLUMN_NAME lets Find look up the two-part key; Find
            ' returns -1 when the column does not exist in the database, and ColInfo then stays
            ' Nothing.
            Dim v As New DataView(dsSchema.A_COLUMNS, "", "TABLE_NAME,COLUMN_NAME", DataViewRowState.CurrentRows)
            Dim index As Integer = v.Find(New Object() {c.Table.TableName, c.ColumnName})
            If index = -1 Then
                ColInfo = Nothing
            Else
                ColInfo = CType(v.Item(index).Row, dsSchema.A_COLUMNSRow)
            End If
        End Sub
        Private Function TableName() As String
            Return Column.Table.TableName
        End Function
        Friend Function TableColumnName() As String
            Return TableName() & "." & Column.ColumnName
        End Function
        Friend Function ColumnName() As String
            Return Column.ColumnName
        End Function
        ''' <summary>
        ''' Plain And evaluates both sides, so each call runs both the DataSet check and the
        ''' constraint scan.
        ''' </summary>
        Friend Function SobraPK() As Boolean
            Return Not EsPrimaryKey() And EsPrimaryKeyEnBBDD()
        End Function
        Friend Function SobraFK() As Boolean
            Return Not EsForeignKey() And EsForeignKeyEnBBDD()
        End Function
        Friend Function FaltaPK() As Boolean
            Return EsPrimaryKey() And Not EsPrimaryKeyEnBBDD()
        End Function
        Friend Function FaltaFK() As Boolean
            Return EsForeignKey() And Not EsForeignKeyEnBBDD()
        End Function
        Friend Function ExisteEnBD() As Boolean
            Return ColInfo IsNot Nothing
        End Function
        Friend Overloads Function ErrorDeTipo() As ProblemaSQL
            ' Checks in a fixed order (type, length, nullability, constraint count, identity) and
            ' returns only the first mismatch, or Nothing when all agree. Example: a numeric
            ' column with scale 0 against an Integer DataColumn yields an ALTER COLUMN to int.
            If ColInfo.DATA_TYPE.ToLower <> DataType() Then
                Dim miDesc As String = String.Format("No coincide el tipo de la columna {0} {1}", TableColumnName(), FullType)
                'Error de tipo
                'Comprobamos si es un numeric sin decimales que debe pasar a Int
                If Not ColInfo.IsNUMERIC_SCALENull AndAlso
                    (ColInfo.DATA_TYPE = "numeric" And ColInfo.NUMERIC_SCALE = 0 And DataType() = "int") Then
                    'Int por que scale = 0, numeric lo he considerado un error
                    Return New ProblemaSQL(miDesc, AlterColumn)
                ElseIf DataType() = "varchar" And ColInfo.DATA_TYPE = "char" AndAlso ColInfo.CHARACTER_MAXIMUM_LENGTH < CharMaxLenght() Then
                    ' A char column shorter than the wanted varchar can be widened by ALTER
                    ' COLUMN; any other type mismatch has no script.
                    Return New ProblemaSQL(miDesc, AlterColumn)
                Else
                    Return New ProblemaSQL(miDesc)
                End If
            Else
                'No existe CHARACTER NULL en SQLSERVER 2000
                If Not ColInfo.IsCHARACTER_MAXIMUM_LENGTHNull Then
                    ' The schema reports -1 for an unlimited length; mapping it to
                    ' Integer.MaxValue matches CharMaxLenght, which also returns MaxValue for very
                    ' long columns.
                    Dim ColInfoMaxLength As Integer = ColInfo.CHARACTER_MAXIMUM_LENGTH
                    If ColInfoMaxLength = -1 Then ColInfoMaxLength = Integer.MaxValue
                    ' Example: database varchar(50) against MaxLength 100 gets an ALTER; database
                    ' 100 against MaxLength 50 would shrink, so the ALTER is only placed in the
                    ' description.
                    If ColInfoMaxLength <> CharMaxLenght() Then
                        'Vamos a ver si sólo podemos hacerle un alter column
                        'Puedo aumentar la longitud de un VARCHAR sin perder información 
                        Dim Desc As String = String.Format("No coincide la longitud de la columna {0} {1}", TableColumnName(), FullType)
                        If DataType() = "varchar" And ColInfoMaxLength < CharMaxLenght() Then
                            Return New ProblemaSQL(Desc, AlterColumn)
                        Else
                            ' With no SQL attached, Descripcion adds the manual-fix suffix and
                            ' ScriptSincronizacion emits the whole text as a comment line.
                            Desc &= ":" & AlterColumn
                            Return New ProblemaSQL(Desc)
                        End If
                    End If
                End If
                ' IS_NULLABLE is "NO" for non-null columns. Relaxing to NULL needs only the ALTER;
                ' tightening to NOT NULL first fills the existing NULLs.
                If (ColInfo.IS_NULLABLE.ToLower <> "no") <> Column.AllowDBNull Then
                    If Column.AllowDBNull Then
                        Return New ProblemaSQL(String.Format("No coincide la propiedad NULLABLE de la columna {0}", TableColumnName()), AlterColumn)
                    Else
                        Dim s3 As New System.Text.StringBuilder
                        s3.AppendLine(UpdateNullableColumn)
                        s3.AppendLine(AlterColumn)
                        Return New ProblemaSQL(String.Format("No coincide la propiedad NULLABLE de la columna {0}", TableColumnName()), s3.ToString)
                    End If
                End If
                ' More than one constraint on the column is reported for manual handling instead
                ' of being scripted.
                If RestriccionesEnBBDD().Count > 1 Then Return New ProblemaSQL(String.Format("La columna {0} tiene más de 1 restricción en la base de datos!", TableColumnName()))
                ' IS_IDENTITY is compared as 1 or 0 against AutoIncrement; identity changes never
                ' get a script.
                If If(Column.AutoIncrement, 1, 0) <> ColInfo.IS_IDENTITY Then
                    If Column.AutoIncrement Then
                        Return New ProblemaSQL(String.Format("La columna {0} debería ser autonumérica {1}.", TableColumnName(), FullType))
                    Else
                        Return New ProblemaSQL(String.Format("La columna {0} no debería ser autonumérica {1}", TableColumnName(), FullType))
                    End If
                End If

                Return Nothing
            End If
        End Function
        ''' <summary>
        ''' Maps the .NET type to a SQL type name; any other type gets a "***" prefix, which shows
        ''' up in the report and script text.
        ''' </summary>
        Private Function DataType() As String
            Dim miTipo As String
            If Column.DataType Is GetType(String) Then
                miTipo = "varchar"
            ElseIf Column.DataType Is GetType(Boolean) Then
                miTipo = "bit"
            ElseIf Column.DataType Is GetType(Decimal) Then
                miTipo = "numeric"
            ElseIf Column.DataType Is GetType(Byte()) Then
                miTipo = "image"
            ElseIf Column.DataType Is GetType(Date) Then
                miTipo = "datetime"
            ElseIf Column.DataType Is GetType(Integer) Then
                miTipo = "int"
            ElseIf Column.DataType Is GetType(Single) Then
                miTipo = "real"
            ElseIf Column.DataType Is GetType(Long) Then
                miTipo = "bigint"
            ElseIf Column.DataType Is GetType(Double) Then
                miTipo = "float"
            ElseIf Column.DataType Is GetType(Short) Then
                miTipo = "smallint"
            Else
                miTipo = "***" & Column.DataType.ToString
            End If
            Return miTipo
        End Function

        ''' <summary>
        ''' Builds the type plus nullability clause used by CREATE, ADD and ALTER; IDENTITY(1,1) is
        ''' added only for non-null auto-increment columns. Example: a non-null String with
        ''' MaxLength 50 gives varchar(50) NOT NULL.
        ''' </summary>
        Friend Function FullType() As String
            Dim mynull As String
            If Column.AllowDBNull Then
                mynull = "NULL"
            Else
                If Column.AutoIncrement Then
                    mynull = "IDENTITY(1,1) NOT NULL"
                Else
                    mynull = "NOT NULL"
                End If
            End If
            If DataType() = "varchar" Then
                If CharMaxLenght() > 8000 Then
                    ' Lengths over 8000, the largest fixed varchar size, become varchar(MAX).
                    Return String.Format("varchar(MAX) {1}", CharMaxLenght(), mynull)
                Else
                    Return String.Format("varchar({0}) {1}", CharMaxLenght(), mynull)
                End If
            ElseIf DataType() = "char" Then
                Return String.Format("char({0}) {1}", Column.MaxLength, mynull)
            ElseIf DataType() = "numeric" Then
                ' Decimal columns are always written with precision 18 and scale 0.
                Return String.Format("numeric(18,0) {0}", mynull)
            Else
                Return String.Format("{0} {1}", DataType(), mynull)
            End If
        End Function
        ''' <summary>
        ''' Example: MaxLength -1 gives 1000, 20000 gives Integer.MaxValue (varchar(MAX)), and 200
        ''' stays 200; non-text types give -1.
        ''' </summary>
        Private Function CharMaxLenght() As Integer
            Select Case DataType()
                Case "varchar", "char"
                    Dim c As Integer = Column.MaxLength
                    If c > 10000 Then c = Integer.MaxValue
                    Return If(Column.MaxLength = -1, 1000, c)
                Case "image", "text"
                    Return Integer.MaxValue
                Case Else
                    Return -1
            End Select
        End Function
        Public Function AlterColumn() As String
            Return String.Format("ALTER TABLE {0} ALTER COLUMN {1} {2};", TableName(), ColumnName(), FullType())
        End Function
        ''' <summary>
        ''' Fills existing NULLs with the DataColumn's DefaultValue so a later ALTER to NOT NULL can
        ''' succeed; text values are quoted and bit defaults become 1 or 0, so a default of True
        ''' writes SET col=1.
        ''' </summary>
        Friend Function UpdateNullableColumn() As String
            Dim s As New System.Text.StringBuilder
            Dim numericTypes As String() = New String() {"int", "numeric", "real"}
            If DataType() = "varchar" Then
                s.AppendLine(String.Format("UPDATE {0} SET {1}='{2}' WHERE {1} IS NULL;", TableName(), ColumnName(), Column.DefaultValue))
            ElseIf DataType() = "text" Then
                s.AppendLine(String.Format("UPDATE {0} SET {1}='{2}' WHERE {1} IS NULL;", TableName(), ColumnName(), Column.DefaultValue))
            ElseIf numericTypes.Contains(DataType()) AndAlso Not IsDBNull(Column.DefaultValue) Then
                s.AppendLine(String.Format("UPDATE {0} SET {1}={2} WHERE {1} IS NULL;", TableName(), ColumnName(), Column.DefaultValue))
            ElseIf DataType() = "bit" Then
                s.AppendLine(String.Format("UPDATE {0} SET {1}={2} WHERE {1} IS NULL;", TableName(), ColumnName(), If(Column.DefaultValue.ToString.ToLower = "true", 1, 0)))
            Else
                ' For other types, and numeric types with no default, no update is produced, so the ALTER to NOT NULL that follows
                ' succeeds only if the column holds no NULLs.
                s.AppendLine("--UPDATE NULLS")
            End If
            Return s.ToString
        End Function
        ''' <summary>
        ''' A nullable column is added in one statement; a non-null one is added as NULL, its NULLs
        ''' are filled, and then it is altered to NOT NULL, since existing rows would otherwise
        ''' violate NOT NULL.
        ''' </summary>
        Friend Function AddColumn() As String
            Dim SQL1 As String = String.Format("ALTER TABLE {0} ADD {1} {2}", TableName(), ColumnName(), FullType())
            If Column.AllowDBNull Then
                Return SQL1
            Else
                'Porque no puede existir ningún NULL
                Dim s3 As New System.Text.StringBuilder
                s3.AppendLine(SQL1.Replace("NOT NULL", "NULL;"))
                ' GO ends a batch when SincronizarEstructura runs the script, so the new column
                ' exists before the UPDATE that uses it is compiled.
                s3.AppendLine("GO")
                s3.AppendLine(UpdateNullableColumn)
                s3.AppendLine(AlterColumn)
                Return s3.ToString
            End If
        End Function
        ''' <summary>
        ''' The constraint name is PK_ followed by the table name, the same name ProblemasPrimaryKey
        ''' uses for composite keys.
        ''' </summary>
        Friend Function AddPrimaryKey() As String
            Return String.Format("ALTER TABLE {0} ADD CONSTRAINT PK_{0} PRIMARY KEY CLUSTERED ({1})", TableName(), Column.ColumnName)
        End Function
        Friend Function AddForeignKey() As String
            'Buscarme la tabla padre
            Dim ParentCol As DataColumn = Nothing
            ' Only called for columns in FKQueFaltan, which passed EsForeignKey, so a matching
            ' relation exists; if several match, the last one wins.
            For Each r As DataRelation In Column.Table.ParentRelations
                If r.ChildColumns(0) Is Column Then ParentCol = r.ParentColumns(0)
            Next

            ' Named FK_<child table>_<parent table>, with NO ACTION on update and delete.
            Return String.Format("ALTER TABLE {0}" & vbCrLf &
                             "  ADD CONSTRAINT FK_{0}_{2}" & vbCrLf &
                             "    FOREIGN KEY({1})" & vbCrLf &
                             "    REFERENCES {2}({3})" & vbCrLf &
                             "    ON UPDATE NO ACTION ON DELETE NO ACTION",
                             TableName(), ColumnName(), ParentCol.Table.TableName, ParentCol.ColumnName)

        End Function
        ''' <summary>
        ''' Only the first child column of each relation is compared, so a composite relation is
        ''' judged by its first column.
        ''' </summary>
        Private Function EsForeignKey() As Boolean
            For Each r As DataRelation In Column.Table.ParentRelations
                If r.ChildColumns(0) Is Column Then Return True
            Next
            Return False
        End Function
        Private Function EsPrimaryKey() As Boolean
            For Each c As DataColumn In Column.Table.PrimaryKey
                If c Is Column Then Return True
            Next
            Return False

        End Function
        ''' <summary>
        ''' Matches constraint rows through TABLE2_NAME and the column name.
        ''' </summary>
        Private Function RestriccionesEnBBDD() As IEnumerable(Of dsSchema.A_CONSTRAINTSRow)
            Dim l As New List(Of dsSchema.A_CONSTRAINTSRow)
            For Each r As dsSchema.A_CONSTRAINTSRow In dsSchema.A_CONSTRAINTS.Rows
                If r.TABLE2_NAME = Column.Table.TableName And r.COLUMN_NAME = Column.ColumnName Then l.Add(r)
            Next
            Return l
        End Function
        Private Function EsPrimaryKeyEnBBDD() As Boolean
            For Each r As dsSchema.A_CONSTRAINTSRow In RestriccionesEnBBDD()
                If r.CONSTRAINT_TYPE = "PRIMARY KEY" Then Return True
            Next
            Return False
        End Function
        Private Function EsForeignKeyEnBBDD() As Boolean
            For Each r As dsSchema.A_CONSTRAINTSRow In RestriccionesEnBBDD()
                If r.CONSTRAINT_TYPE = "FOREIGN KEY" Then Return True
            Next
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Holds a description and optional SQL. The one-argument constructor leaves SQL as Nothing,
    ''' which VB compares equal to "", so such problems count as manual.
    ''' </summary>
    Private Class ProblemaSQL
        Private _desc, _SQL As String
        Sub New(ByVal miDesc As String)
            _desc = miDesc
        End Sub
        Sub New(ByVal miDesc As String, ByVal miSQL As String)
            _desc = miDesc
            _SQL = miSQL
        End Sub
        Public Function Descripcion() As String
            If SQL() <> "" Then Return _desc
            Return _desc & " (solución manual)"
        End Function
        Public Function SQL() As String
            Return _SQL
        End Function
    End Class

    ''' <summary>
    ''' Builds problems in execution order: constraint and column drops for extra columns, then
    ''' extra tables, then per-table creates, adds, alters and primary keys, and foreign keys last,
    ''' so referenced tables and keys exist first. Tables whose names start with A_ are not
    ''' compared.
    ''' </summary>
    Private Function Problemas(ByVal ds As DataSet) As IEnumerable(Of ProblemaSQL)
        Dim lista As New List(Of ProblemaSQL)
        Dim dsTablasSql As dsSchema

        Try
            Dim ta As New dsSchemaTableAdapters.A_COLUMNSTableAdapter
            Dim taKeys As New dsSchemaTableAdapters.A_CONSTRAINTSTableAdapter
            ta.Connection = Me.Connection
            taKeys.Connection = Me.Connection
            dsTablasSql = New dsSchema
            ta.Fill(dsTablasSql.A_COLUMNS)
            taKeys.Fill(dsTablasSql.A_CONSTRAINTS)
            Dim ListaTablas As New List(Of TablaSQL)
            For Each t As DataTable In ds.Tables
                If Not t.TableName.StartsWith("A_") Then
                    ListaTablas.Add(New TablaSQL(t, ds, dsTablasSql))
                End If
            Next
            For Each tabla In ListaTablas
                'Todas las tablas les vamos a pedir problemas de campos que se sobran
                lista.AddRange(tabla.ProblemasDeCamposQueSobran)
            Next
            'Quitamos las columnas que sobran y no tienen que ver con ninguna FK ni PK
            Dim ListaProblemasCampo As New List(Of ProblemaSQL)
            ' A_COLUMNS has one row per column, so this list makes each extra table get reported
            ' only once.
            Dim ListaNoBingo As New List(Of String)
            For Each r As dsSchema.A_COLUMNSRow In dsTablasSql.A_COLUMNS.Rows
                If Not ds.Tables.Contains(r.TABLE_NAME) And Not ListaNoBingo.Contains(r.TABLE_NAME) Then
                    ListaNoBingo.Add(r.TABLE_NAME)
                    'Tablas que restan espacio y alteran el rendimiento del servidor
                    Dim TablasEspeciales As String() = New String() {"BI_RESTRICCIONES",
                                                                     "BI_ACCIONES_RESTRICCION",
                                                                     "BI_TIPOS_DATO_EQUIVALENTES",
                                                                     "BI_ICONOS",
                                                                     "BI_RELACIONES_ALTERNATIVAS",
                                                                     "BI_TEMAS_DE_COLORES",
                                                                     "BI_ACCIONES_PERMITIDAS"}
                    'Sobra la tabla, así que hay que comprobar qué campos sobran
                    Dim SQLDropTabla As String = String.Format("DROP TABLE {0}", r.TABLE_NAME)
                    Dim desc As String = String.Format("Sobra la tabla {0}", r.TABLE_NAME)
                    ' Only the listed tables and names starting with BI_ETL_ get automatic FK and
                    ' table drops; any other extra table is left for manual handling.
                    If TablasEspeciales.Contains(r.TABLE_NAME) Or r.TABLE_NAME.StartsWith("BI_ETL_") Then
                        'Especial
                        Dim fks = (From rr As dsSchema.A_CONSTRAINTSRow In dsTablasSql.A_CONSTRAINTS.Rows Where rr.TABLE_NAME = r.TABLE_NAME And rr.CONSTRAINT_TYPE = "FOREIGN KEY").ToList
                        For Each constraint In fks
                            lista.Add(New ProblemaSQL(String.Format("Sobre FK de {0}.{1}", constraint.TABLE_NAME, constraint.COLUMN_NAME),
                                                      String.Format("ALTER TABLE {0} DROP CONSTRAINT {1}", constraint.TABLE_NAME, constraint.CONSTRAINT_NAME)))
                        Next
                        ListaProblemasCampo.Add(New ProblemaSQL(desc, SQLDropTabla))
                    Else
                        'Normal
                        ListaProblemasCampo.Add(New ProblemaSQL(desc))
                    End If
                End If
            Next

            lista.AddRange(ListaProblemasCampo)
            For Each tabla In ListaTablas
                'Todas las tablas les vamos a pedir problemas
                lista.AddRange(tabla.Problemas)
            Next
            For Each tabla In ListaTablas
                lista.AddRange(tabla.ProblemasForeignKey)
            Next

        Catch ex As Exception
            'si hemos llegado aquí es que no ha hecho el repositorio bien
            Dim sw As New StringWriter
            ' Any failure becomes a single problem with no SQL, so EstructuraSincronizada returns
            ' False and the script shows the message as comment lines.
            sw.WriteLine("-- Ha ocurrido un error grave comprobando la estructura del repositorio.")
            sw.WriteLine("-- Es posible que la versión del servidor y la versión del cliente no sean coherentes.")
            sw.WriteLine()
            sw.WriteLine("--" & ex.Message)
            lista.Add(New ProblemaSQL(sw.ToString))
        End Try
        Return lista
    End Function

    ''' <summary>
    ''' Returns True when both schema reads succeed; any failure propagates as an exception, so
    ''' False is never returned.
    ''' </summary>
    Function ComprobarConexion() As Boolean
        Dim ta As New dsSchemaTableAdapters.A_COLUMNSTableAdapter
        Dim dsTablasSql As dsSchema
        Dim taKeys As New dsSchemaTableAdapters.A_CONSTRAINTSTableAdapter
        ta.Connection = Me.Connection
        taKeys.Connection = Me.Connection
        dsTablasSql = New dsSchema
        ta.Fill(dsTablasSql.A_COLUMNS)
        taKeys.Fill(dsTablasSql.A_CONSTRAINTS)
        Return True
    End Function

    Function EstructuraSincronizada() As Boolean
        ' Reads the whole schema again on each call and needs DataSetEsperado to be set.
        Return Problemas(DataSetEsperado).Count = 0
    End Function

    Function CodigoScriptsincronizacion() As String
        Dim s As New StringBuilder
        For Each L As String In ScriptSincronizacion()
            s.AppendLine(L)
        Next
        Return s.ToString
    End Function

    ''' <summary>
    ''' A problem without SQL becomes one "-- " comment line; SQL is split into its separate lines,
    ''' so GO markers stay on lines of their own.
    ''' </summary>
    Function ScriptSincronizacion() As List(Of String)
        Dim l As New List(Of String)
        For Each P As ProblemaSQL In Problemas(DataSetEsperado)
            If P.SQL = "" Then
                l.Add("-- " & P.Descripcion)
            Else
                Dim reader As New StringReader(P.SQL)
                Dim line As String = reader.ReadLine
                While (line IsNot Nothing)
                    l.Add(line)
                    line = reader.ReadLine
                End While
            End If
        Next
        Return l
    End Function

    ''' <summary>
    ''' Throws if nothing differs, then reads the schema once more to build the script. The lines
    ''' are run in batches that end at each line exactly equal to GO, and whatever follows the last
    ''' GO runs after the loop. Example: a non-null AddColumn produces two batches.
    ''' </summary>
    Sub SincronizarEstructura()
        Dim cadenaConexion As String = Me.ConnString

        If EstructuraSincronizada() Then Throw New InvalidOperationException("El repositorio ya tiene la estructura adecuada. No es necesario sincronizar.")

        Dim Conexion As New ConexionInfo
        Conexion.ConnectionString = cadenaConexion
        Conexion.Proveedor = "SqlClient"

        Dim sqlGroup As New StringBuilder
        For Each L As String In ScriptSincronizacion()
            If L = "GO" Then
                Conexion.SQL = sqlGroup.ToString
                ConexionManager.ExecuteNonQuery(Conexion)
                sqlGroup = New StringBuilder
            Else
                sqlGroup.AppendLine(L)
            End If
        Next
        Conexion.SQL = sqlGroup.ToString
        ConexionManager.ExecuteNonQuery(Conexion)
    End Sub
End Class
