' Wraps one BI_RELACIONES row as a join between two tables of the same catalog, exposing its
' columns through typed properties and turning them into SQL fragments. The two end tables and the
' joined fields held in CamposEnRelacion feed CalcularWhere and TipoRelacion, which the
' Sql.IRelacion interface exposes to query building. The integrity checks build count queries from
' those same pieces and run them through the catalog. They store the counts in Resultado1-3 with a
' timestamp, and EstadoComprobacion turns them into the icon shown for the item. Changes to the
' ends, the fields and the check results call Relaciones.RelacionesCambiadas so the parent
' collection can notify its listeners.
Imports System.Drawing
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService.dsBingo

Namespace Catalogos
    <AttMetaClase(TiposBase.Relacion, TiposBase.Relaciones)>
    Public NotInheritable Class Relacion
        Inherits ClaseBase
        Implements Sql.IRelacion
#Region "Borrar?"
        ''' <summary>
        ''' The parent is cast to Relaciones, the type the only constructor takes; Catalogo walks
        ''' one level further up through it.
        ''' </summary>
        Public Function Relaciones() As Relaciones
            Return CType(Padre(), Relaciones)
        End Function
        Public Function Catalogo() As Catalogo
            Return Relaciones().Catalogo()
        End Function
#End Region

#Region "Mapeo con la DB"
        ''' <summary>
        ''' Resolves the stored ID_TABLA_1 to a Tabla through BuscarPrimo over BI_TABLAS. A null
        ''' column maps to Nothing in both directions, so clearing the end also clears the stored
        ''' id.
        ''' </summary>
        Private Property MiTabla1 As Tabla
            Get
                If Not RelacionRow.IsID_TABLA_1Null Then
                    Return CType(BuscarPrimo(RelacionRow.ID_TABLA_1, Repo.Ds.BI_TABLAS), Tabla)
                Else
                    Return Nothing
                End If
            End Get
            Set(value As Tabla)
                If value Is Nothing Then
                    RelacionRow.SetID_TABLA_1Null()
                Else
                    RelacionRow.ID_TABLA_1 = value.Id
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same mapping as MiTabla1, for ID_TABLA_2 and the second end.
        ''' </summary>
        Private Property MiTabla2 As Tabla
            Get
                If Not RelacionRow.IsID_TABLA_2Null Then
                    Return CType(BuscarPrimo(RelacionRow.ID_TABLA_2, Repo.Ds.BI_TABLAS), Tabla)
                Else
                    Return Nothing
                End If
            End Get
            Set(value As Tabla)
                If value Is Nothing Then
                    RelacionRow.SetID_TABLA_2Null()
                Else
                    RelacionRow.ID_TABLA_2 = value.Id
                End If
            End Set
        End Property
        ''' <summary>
        ''' Typed view of the underlying DataRow. Every property of this class reads and writes
        ''' through it, so changes land directly in the dataset row.
        ''' </summary>
        Friend Function RelacionRow() As BI_RELACIONESRow
            Return CType(DataRow, BI_RELACIONESRow)
        End Function
        ''' <summary>
        ''' Raw stored clause. ClausulaWhere uses it only when AutoWhere is off and the text is not
        ''' empty.
        ''' </summary>
        Private Property MiClausulaWhere() As String
            Get
                Return RelacionRow.CLAUSULA_WHERE
            End Get
            Set(value As String)
                RelacionRow.CLAUSULA_WHERE = value
            End Set
        End Property
#End Region

#Region "Create Read Update Destroy"
#Region "Propiedades: Externa1, Externa2, AutoWhere, AutoNombre, Comprobar1,Comprobar2 y Comprobar3"
        ''' <summary>
        ''' Indica si la tabla 1 forma parte de una relación tipo LEFT o FULL
        ''' </summary>
        Public Property RelacionExterna1() As Boolean
            Get
                Return RelacionRow.RELACION_EXTERNA_1
            End Get
            Set(value As Boolean)
                RelacionRow.RELACION_EXTERNA_1 = value
            End Set
        End Property
        ''' <summary>
        ''' Indica si la tabla 2 forma parte de una relación tipo RIGHT o FULL
        ''' </summary>
        Public Property RelacionExterna2() As Boolean
            Get
                Return RelacionRow.RELACION_EXTERNA_2
            End Get
            Set(value As Boolean)
                RelacionRow.RELACION_EXTERNA_2 = value
            End Set
        End Property
        Private Property MiAutoWhere() As Boolean
            Get
                Return RelacionRow.AUTO_WHERE
            End Get
            Set(value As Boolean)
                RelacionRow.AUTO_WHERE = value
            End Set
        End Property
        ''' <summary>
        ''' Indica si el nombre de la relación está compuesto automáticamente por el nombre de la tabla 1 y el de la tabla 2
        ''' </summary>
        Public Property AutoNombre() As Boolean
            Get
                Return RelacionRow.AUTO_NOMBRE
            End Get
            Set(value As Boolean)
                RelacionRow.AUTO_NOMBRE = value
            End Set
        End Property
        ''' <summary>
        ''' Comprobar1-3 switch the three integrity checks on or off. ComprobarRelacion runs only
        ''' the enabled ones, and EstadoComprobacion ignores the results of disabled ones.
        ''' </summary>
        Public Property Comprobar1() As Boolean
            Get
                Return RelacionRow.COMPROBAR1
            End Get
            Set(value As Boolean)
                RelacionRow.COMPROBAR1 = value
            End Set
        End Property
        Public Property Comprobar2() As Boolean
            Get
                Return RelacionRow.COMPROBAR2
            End Get
            Set(value As Boolean)
                RelacionRow.COMPROBAR2 = value
            End Set
        End Property
        Public Property Comprobar3() As Boolean
            Get
                Return RelacionRow.COMPROBAR3
            End Get
            Set(value As Boolean)
                RelacionRow.COMPROBAR3 = value
            End Set
        End Property

        ''' <summary>
        ''' Result of check 1: the number of offending rows, or -1 when the check is disabled or its
        ''' query failed or returned an unexpected shape.
        ''' </summary>
        Public Property Resultado1 As Integer
            Get
                Return RelacionRow.RESULTADO1
            End Get
            Set(value As Integer)
                RelacionRow.RESULTADO1 = value
            End Set
        End Property
        Public Property Resultado2 As Integer
            Get
                Return RelacionRow.RESULTADO2
            End Get
            Set(value As Integer)
                RelacionRow.RESULTADO2 = value
            End Set
        End Property
        Public Property Resultado3 As Integer
            Get
                Return RelacionRow.RESULTADO3
            End Get
            Set(value As Integer)
                RelacionRow.RESULTADO3 = value
            End Set
        End Property


        ''' <summary>
        ''' A null column reads as Date.MinValue, which EstadoComprobacion treats as never checked;
        ''' EliminarUltimaComprobacion writes MinValue back instead of null.
        ''' </summary>
        Public Property FechaComprobacion As Date
            Get
                If RelacionRow.IsFECHA_COMPROBACIONNull Then
                    Return Date.MinValue
                Else
                    Return RelacionRow.FECHA_COMPROBACION
                End If
            End Get
            Set(value As Date)
                RelacionRow.FECHA_COMPROBACION = value
            End Set
        End Property

        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoRelacion16
        End Function

#End Region
        ''' <summary>
        ''' Decodes the embedded Base64 image once and caches it in the Static local, so every
        ''' caller gets the same Bitmap instance. Copying it into a new Bitmap lets the MemoryStream
        ''' be disposed, which an image from Image.FromStream otherwise needs kept open.
        ''' </summary>
        Public Shared Function IcoRelacion16() As Bitmap
            Static bm As Bitmap
            If bm Is Nothing Then
                Dim inarray = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAGNJREFUOE9jYBg5oK2t7T86ZmFh+U90CIA0MzA0wDGIT4YBqPYRbQDM6SDtyGywAfj8BnMmSCHEC1hcgMtvIE3IGmF8dBrsAmwmYxPHGuIwhRh+IzZ+cPqNWANw+o1YA4a+OgBd52v1HkAwXAAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using ms As New IO.MemoryStream(Convert.FromBase64String(inarray))
                    bm = New Bitmap(Image.FromStream(ms))
                End Using
            End If
            Return bm
        End Function

#End Region

        Public Sub New(padre As Relaciones, dr As DataRow)
            MyBase.New(padre, dr)
            ' The field collection is bound to this instance, and both Campos properties enumerate
            ' it.
            CamposEnRelacion = New CamposEnRelacion(Me)
        End Sub

#Region "Extremos de la relación: Tabla1 y Tabla2"
        ''' <summary>
        ''' Se dispara cuando cambia el extremo correspondiente de la relación
        ''' </summary>
        Public Event Tabla1Cambiada As EventHandler
        Public Event Tabla2Cambiada As EventHandler
        ''' <summary>
        ''' Primer extremo de la relación
        ''' </summary>
        Public Property Tabla1 As Tabla
            Get
                ' A stored table that belongs to a different catalog is reported as Nothing, so
                ' the relation never exposes an end from outside its own catalog.
                Dim tmp = MiTabla1
                If tmp IsNot Nothing AndAlso tmp.Catalogo IsNot Catalogo() Then
                    Return Nothing
                End If
                Return tmp
            End Get
            Set(value As Tabla)
                ' Compared by reference with the filtered getter, so assigning the current table
                ' does nothing. Otherwise the value is stored, listeners are told, the new end is
                ' told that a relation starts from it, and the parent collection is notified.
                If value IsNot Tabla1 Then
                    MiTabla1 = value
                    RaiseEvent Tabla1Cambiada(Me, EventArgs.Empty)
                    If Me.Tabla1 IsNot Nothing Then Tabla1.RaiseNuevaRelacionConOrigenAqui(Me)
                    Relaciones.RelacionesCambiadas()
                End If
            End Set
        End Property
        ''' <summary>
        ''' Segundo extremo de la relación
        ''' </summary>
        Public Property Tabla2 As Tabla
            Get
                Dim tmp = MiTabla2
                If tmp IsNot Nothing AndAlso tmp.Catalogo IsNot Catalogo() Then
                    Return Nothing
                End If
                Return tmp
            End Get
            Set(value As Tabla)
                If value IsNot Tabla2 Then
                    ' The new end is stored only when it is Nothing or when SePuedeLlegarA says
                    ' Tabla1 cannot be reached from it.
                    If value Is Nothing OrElse Not value.SePuedeLlegarA(Tabla1) Then MiTabla2 = value
                    RaiseEvent Tabla2Cambiada(Me, EventArgs.Empty)
                    Relaciones.RelacionesCambiadas()
                End If
            End Set
        End Property
#End Region

#Region "Propiedad: Nombre"

        ''' <summary>
        ''' Example: ends named Ventas and Clientes give "Ventas --&gt; Clientes"; with neither end
        ''' set the result is just " --&gt; ".
        ''' </summary>
        Public Shared Function CalcularNombre(t1 As Tabla, t2 As Tabla) As String
            Dim s As String = " --> "
            If t1 IsNot Nothing Then s = t1.Nombre & s
            If t2 IsNot Nothing Then s &= t2.Nombre
            Return s
        End Function


        Public Overrides Property Nombre() As String
            Get
                ' New rows are created with AUTO_NOMBRE True, so the computed name wins until
                ' AutoNombre is turned off; an empty stored name also falls back to it.
                If AutoNombre Or RelacionRow.NOMBRE = "" Then
                    Return CalcularNombre(Tabla1, Tabla2)
                Else
                    Return RelacionRow.NOMBRE
                End If
            End Get
            Set(value As String)
                RelacionRow.NOMBRE = value
            End Set
        End Property

#End Region

#Region "Interface Sql.IRelacion"

        ''' <summary>
        ''' The interface members forward to the catalog-filtered ends, so SQL builders see Nothing
        ''' for a table of another catalog.
        ''' </summary>
        Private Function sITabla_Tabla1() As Sql.ITabla Implements Sql.IRelacion.Tabla1
            Return Tabla1
        End Function

        Private Function sITabla_Tabla2() As Sql.ITabla Implements Sql.IRelacion.Tabla2
            Return Tabla2
        End Function

#End Region

#Region "Los campos que la componen"
        ''' <summary>
        ''' registros que enlaza esta relación
        ''' </summary>
        Private Property CamposEnRelacion As CamposEnRelacion
        ''' <summary>
        ''' A field is assigned to a side by comparing its Tabla with the current end by reference.
        ''' Fields of a table that is no longer an end drop out of both lists.
        ''' </summary>
        Public Property Campos1 As IEnumerable(Of Campo)
            Get
                Dim r As New List(Of Campo)
                For Each cr As CampoEnRelacion In CamposEnRelacion
                    If cr.Campo IsNot Nothing AndAlso cr.Campo.Tabla Is Tabla1 Then
                        r.Add(cr.Campo)
                    End If
                Next
                Return r
            End Get
            Set(value As IEnumerable(Of Campo))
                If value Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("Value")
                ' SincronizaCampos gets the complete set: the new first side followed by the
                ' current second side, so replacing one side keeps the other.
                CamposEnRelacion.SincronizaCampos(value.Concat(Campos2))
                Relaciones.RelacionesCambiadas()
            End Set
        End Property
        Public Property Campos2 As IEnumerable(Of Campo)
            Get
                Dim r As New List(Of Campo)
                For Each cr As CampoEnRelacion In CamposEnRelacion
                    If cr.Campo IsNot Nothing AndAlso cr.Campo.Tabla Is Tabla2 Then
                        r.Add(cr.Campo)
                    End If
                Next
                Return r
            End Get
            Set(value As IEnumerable(Of Campo))
                If value Is Nothing Then Throw New Framework.General.SydadexArgumentoNulo("Value")
                ' Mirror of Campos1: the new second side is followed by the current first side.
                CamposEnRelacion.SincronizaCampos(value.Concat(Campos1))
                Relaciones.RelacionesCambiadas()
            End Set
        End Property

#End Region

#Region "Propiedad: ClausulaWhere, AutoWhere"
        ''' <summary>
        ''' Pairs the fields by position as c1(i)=c2(i) joined with AND; the extra fields of the
        ''' longer list become IS NULL terms. Example: c1 = {A.x, A.y}, c2 = {B.x} gives "A.x=B.x
        ''' AND " at i=0 and "A.y IS NULL" at i=1, so the result is "A.x=B.x AND A.y IS NULL". Two
        ''' empty lists give an empty string.
        ''' </summary>
        Public Shared Function CalcularWhere(c1 As IEnumerable(Of Campo), c2 As IEnumerable(Of Campo)) As String
            Dim Wh As String = ""
            Dim f1 As Campo
            Dim f2 As Campo
            Dim m As Integer
            m = Math.Min(c1.Count, c2.Count)
            Wh = ""
            For i = 0 To Math.Max(c1.Count, c2.Count) - 1
                If i < c1.Count Then f1 = c1.ElementAt(i) Else f1 = Nothing
                If i < c2.Count Then f2 = c2.ElementAt(i) Else f2 = Nothing
                If f1 IsNot Nothing Then Wh &= f1.NombreCompleto
                If f1 IsNot Nothing And f2 IsNot Nothing Then Wh &= "="
                If f2 IsNot Nothing Then Wh &= f2.NombreCompleto
                If f1 Is Nothing Or f2 Is Nothing Then Wh &= " IS NULL"
                ' The last index is the larger count minus one, so AND follows every term except
                ' the final one.
                If Not (i = Math.Max(c1.Count - 1, c2.Count - 1)) Then Wh &= " AND "
            Next
            Return Wh
        End Function
        Public Property AutoWhere() As Boolean
            Get
                Return MiAutoWhere
            End Get
            Set(value As Boolean)
                ' The effective clause is read before the flag changes. When AutoWhere is switched
                ' off, the generated text is stored, so the clause stays as it was and later field
                ' edits no longer rewrite it.
                Dim Cw As String = ClausulaWhere
                MiAutoWhere = value
                If value = False Then
                    ClausulaWhere = Cw
                End If
            End Set
        End Property
        Public Property ClausulaWhere() As String Implements Sql.IRelacion.ClausulaWhere
            Get
                ' Either the auto flag or an empty stored text selects the generated clause, so an
                ' empty stored clause never yields an empty ON condition while fields are set.
                If AutoWhere Or MiClausulaWhere = String.Empty Then
                    Return CalcularWhere(Campos1, Campos2)
                Else
                    Return MiClausulaWhere
                End If
            End Get
            Set(Value As String)
                ' Any failure while writing the column is rethrown as SydadexException carrying
                ' the rejected text.
                Try
                    MiClausulaWhere = Value
                Catch ex As Exception
                    Throw New Framework.General.SydadexException("Ha ocurrido un error al asignar la cláusula WHERE: " & Value, ex)
                End Try
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Externa1 keeps the rows of the first table and Externa2 those of the second. Both flags
        ''' give FULL, only the first gives LEFT, only the second gives RIGHT, and neither gives
        ''' INNER.
        ''' </summary>
        Public Function TipoRelacion() As String Implements Sql.IRelacion.TipoRelacion
            If RelacionExterna1 Then
                If RelacionExterna2 Then
                    Return "FULL JOIN"
                Else
                    Return "LEFT JOIN"
                End If
            Else
                If RelacionExterna2 Then
                    Return "RIGHT JOIN"
                Else
                    Return "INNER JOIN"
                End If
            End If
        End Function


#Region "Comprobación de integridad"
        ''' <summary>
        ''' Order matters: untested comes first, then any enabled check with a non-zero result is an
        ''' error, including -1 from a failed query. Next, all three checks enabled means OK, and
        ''' check 1 or 2 disabled means Warning. With only check 3 disabled, a LEFT JOIN counts as
        ''' OK; example: Comprobar3 False, Externa1 True and Externa2 False give LEFT JOIN and so
        ''' OK.
        ''' </summary>
        Public Function EstadoComprobacion() As EstadosComprobacionRelacion
            If FechaComprobacion = Date.MinValue Then
                Return EstadosComprobacionRelacion.NoProbado
            End If
            If Comprobar1 And Resultado1 <> 0 Then
                Return EstadosComprobacionRelacion.ConError
            End If
            If Comprobar2 And Resultado2 <> 0 Then
                Return EstadosComprobacionRelacion.ConError
            End If
            If Comprobar3 And Resultado3 <> 0 Then
                Return EstadosComprobacionRelacion.ConError
            End If
            If Comprobar1 And Comprobar2 And Comprobar3 Then
                Return EstadosComprobacionRelacion.OK
            End If
            If Not Comprobar1 Or Not Comprobar2 Then
                Return EstadosComprobacionRelacion.Warning
            End If
            If Not Comprobar3 And TipoRelacion() = "LEFT JOIN" Then
                Return EstadosComprobacionRelacion.OK
            End If
            Return EstadosComprobacionRelacion.Warning
        End Function

        ''' <summary>
        '''Devuelve una cadena con los nombres de los campos en T1 
        ''' </summary>
        Private Function StringCampos1() As String
            ' Comma-separated full names of Campos1 in list order, used as a SELECT list. The
            ' result is empty when there are no fields.
            Dim r As String
            r = ""
            For Each Ir As Campo In Campos1 'Por cada campo del iésimo registro de la relación
                r &= Ir.NombreCompleto() & ","
            Next
            r = r.TrimEnd(","c)
            Return r
        End Function
        ''' <summary>
        '''Devuelve una cadena con los nombres de los campos en T2
        ''' </summary>
        Private Function StringCampos2() As String
            Dim r As String
            r = ""
            For Each Ir As Campo In Campos2 'Por cada campo del iésimo registro de la relación
                r &= Ir.NombreCompleto() & ","
            Next
            r = r.TrimEnd(","c)
            Return r
        End Function

        ''' <summary>
        ''' Wraps a query as a derived table aliased a, so the check returns one row with one count,
        ''' the shape NumInfracciones expects.
        ''' </summary>
        Private Shared Function SQLCuentaReg(sql As String) As String
            Return "SELECT count(*) FROM (" & vbCrLf & sql & vbCrLf & ") a"
        End Function
        ''' <summary>
        ''' Cadena SQL para buscar claves primarias no únicas en la tabla 2 de la relación
        ''' </summary>
        Public Function SQLComprobacion1() As String
            Dim sql As String
            ' Groups Tabla2 by the Campos2 key and keeps the groups whose count is not one. Every
            ' group has at least one row, so the outer count is the number of key values that
            ' occur more than once.
            sql = "SELECT " & StringCampos2() & ",count(*) TMP_COUNT" &
                "" + vbCrLf + "FROM " & Tabla2.ClausulaFrom &
                "" + vbCrLf + "GROUP BY " & StringCampos2() &
                "" + vbCrLf + "HAVING count(*)<>1"
            Return SQLCuentaReg(sql)
        End Function
        ''' <summary>
        ''' Cadena SQL para buscar registros huérfanos en la tabla 1 de la relación
        ''' </summary>
        Public Function SQLComprobacion2() As String
            Dim sql As String
            sql = ""
            ' Counts Tabla1 rows whose Campos1 are all non-null while the left join found no
            ' Tabla2 row, meaning all Campos2 are null. Rows with a null key are left out.
            sql &= "SELECT " & StringCampos1()
            sql &= vbCrLf & "FROM " & Tabla1.ClausulaFrom
            sql &= vbCrLf & "LEFT JOIN " & Tabla2.ClausulaFrom & " ON (" & ClausulaWhere & ")"
            Dim Ws1 As String = ""
            Dim Ws2 As String = ""
            For Each f1 As Campo In Campos1
                If Ws1 <> "" Then Ws1 &= " AND "
                Ws1 &= "NOT " & f1.NombreCompleto() & " IS NULL"
            Next
            Ws2 = ""
            For Each f2 As Campo In Campos2
                If Ws2 <> "" Then Ws2 &= " AND "
                Ws2 &= f2.NombreCompleto() & " IS NULL"
            Next
            sql &= vbCrLf & "WHERE"
            sql &= vbCrLf & vbTab & Ws1
            sql &= vbCrLf & vbTab & " AND " & Ws2
            sql = SQLCuentaReg(sql)
            Return sql
        End Function
        ''' <summary>
        ''' Cadena SQL para buscar registros huérfanos en la tabla 1 de la relación
        ''' </summary>
        Public Function SQLComprobacion3() As String
            Dim sql As String
            sql = ""
            sql &= "SELECT " & StringCampos1()
            sql &= vbCrLf & "FROM " & Tabla1.ClausulaFrom
            sql &= vbCrLf & "LEFT JOIN " & Tabla2.ClausulaFrom & " ON (" & ClausulaWhere & ")"
            ' Same join as check 2 but without the non-null filter on Campos1, so Tabla1 rows with
            ' null keys are also counted as unmatched.
            Dim Cl2 As String = ""
            For Each f2 As Campo In Campos2
                If Cl2 <> "" Then Cl2 &= " AND "
                Cl2 &= f2.NombreCompleto() & " IS NULL"
            Next
            sql &= vbCrLf & "WHERE " & Cl2
            Return SQLCuentaReg(sql)

        End Function

#End Region

        ''' <summary>
        ''' Returns the sheets shared by both ends, in Tabla2 order, and an empty list if either end
        ''' is Nothing. The cast requires Tabla1.Hojas to be a List(Of Hoja) instance.
        ''' </summary>
        Public Function Hojas() As IEnumerable(Of Hoja)
            Dim hh1 As List(Of Hoja)
            Dim ret As New List(Of Hoja)
            If Tabla1 IsNot Nothing And Tabla2 IsNot Nothing Then
                hh1 = CType(Tabla1.Hojas, List(Of Hoja))
                For Each h As Hoja In Tabla2.Hojas
                    If hh1.Contains(h) Then
                        ret.Add(h)
                    End If
                Next
            End If
            Return ret
        End Function

        ''' <summary>
        ''' Any number other than 1 or 2 runs check 3. A query that throws, or that returns anything
        ''' but one row with one column, yields -1.
        ''' </summary>
        Private Function NumInfracciones(numComprobacion As Integer) As Integer
            Dim sql As String
            Select Case numComprobacion
                Case 1
                    sql = SQLComprobacion1()
                Case 2
                    sql = SQLComprobacion2()
                Case Else
                    sql = SQLComprobacion3()
            End Select
            Dim dtr As DataTable = Nothing
            Try
                dtr = Catalogo.ExecuteQuery(sql)
            Catch ex As Exception
                dtr = Nothing
            End Try


            If dtr IsNot Nothing AndAlso dtr.Rows.Count = 1 AndAlso dtr.Columns.Count = 1 Then
                Return CInt(dtr.Rows(0).Item(0))
            Else
                Return -1
            End If
        End Function

        Public Function RelacionComprobable() As Boolean
            Return Comprobar1 Or Comprobar2 Or Comprobar3
        End Function
        Public Sub EliminarUltimaComprobacion()
            FechaComprobacion = Date.MinValue
            ActualizarIcono()
        End Sub
        ''' <summary>
        ''' Disabled checks get -1, so older counts are not kept. The timestamp is set even when no
        ''' check is enabled, and such a relation then shows Warning instead of untested.
        ''' </summary>
        Public Sub ComprobarRelacion()
            If RelacionComprobable() Then
                Resultado1 = If(Comprobar1, NumInfracciones(1), -1)
                Resultado2 = If(Comprobar2, NumInfracciones(2), -1)
                Resultado3 = If(Comprobar3, NumInfracciones(3), -1)
                Relaciones.RelacionesCambiadas()
            End If
            FechaComprobacion = Date.Now
            ActualizarIcono()
        End Sub
        ''' <summary>
        ''' Maps the state from EstadoComprobacion to the repository icons, and a state outside the
        ''' four known ones falls back to the base icon.
        ''' </summary>
        Public Overrides Function IconoElemento() As Bitmap
            Select Case EstadoComprobacion()
                Case EstadosComprobacionRelacion.NoProbado
                    Return IconoPredeterminado()
                Case EstadosComprobacionRelacion.ConError
                    Return Repositorio.Repo.IcoError16
                Case EstadosComprobacionRelacion.OK
                    Return Repositorio.Repo.IcoOK16
                Case EstadosComprobacionRelacion.Warning
                    Return Repositorio.Repo.IcoWarning16
                Case Else
                    Return MyBase.IconoElemento
            End Select
        End Function

        ''' <summary>
        ''' Devuelve True si esta relación incluye el campo c
        ''' </summary>
        ''' <param name="c">Campo que se quiere verificar si está incluido en la relación</param>
        ''' <returns>Boolean</returns>
        Friend Function UtilizaCampo(c As Campo) As Boolean
            ' With a manual clause, the field counts as used when its full name appears in the
            ' clause text, compared case-insensitively as a substring. With AutoWhere, the field
            ' must be in the side that matches its table. Fields of any other table give False.
            If c Is Nothing Then Return False
            If c.Tabla Is Tabla1 Or c.Tabla Is Tabla2 Then
                If AutoWhere = False Then
                    Return ClausulaWhere.ToUpperInvariant.Contains(c.NombreCompleto.ToUpperInvariant)
                Else
                    If c.Tabla Is Tabla1 Then
                        Return Campos1.Contains(c)
                    ElseIf c.Tabla Is Tabla2 Then
                        Return Campos2.Contains(c)
                    End If
                End If
            End If
            Return False
        End Function

        Public Sub RaiseNombreCambiado()
            NombreCambiado_Click()
        End Sub
    End Class
End Namespace
