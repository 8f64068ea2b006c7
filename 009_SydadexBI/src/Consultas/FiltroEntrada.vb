' Turns selected result rows into SQL filter conditions, writing each one twice: WhereString over
' each object's ClausulaSelect expression and WhereBisqlString over its IdentificadorEncorchetado.
' Both forms use the same literal values from Catalogo.ExpresionSQL. One constructor filters one
' object by one row, another filters one object by many rows with equality or IN, and another
' combines several objects per row with AND and joins the rows with OR. A filter may instead wrap
' a FiltroConsulta, and ClausulaBisql then returns that filter's clause rather than the stored
' string.
Imports Sydadex.Framework.General
Imports Sydadex.BI.Catalogos

Namespace Consultas
''' <summary>
''' Exception with a fixed message about an incorrect selection of input panels; nothing in this
''' file throws it.
''' </summary>
Public Class FiltrosEntradaIncorrectosException
    Inherits SydadexException

    Sub New()
        MyBase.New("La selección de los paneles de entrada es incorrecta.")
    End Sub
End Class


Public Class FiltroEntrada

    Property WhereString As String
    Property WhereBisqlString As String

    ''' <summary>
    ''' Set only by the FiltroConsulta constructor; the where strings then stay Nothing and
    ''' ClausulaBisql defers to this filter.
    ''' </summary>
    Property Filtro As FiltroConsulta
    Property OrigenUnico As Objeto
    ''' <summary>
    ''' Filled only by the multi-object constructor: the objects of os plus each hierarchy level
    ''' origin it visits, without repeats.
    ''' </summary>
    Private _Origenes As List(Of Objeto)

    ''' <summary>
    ''' The same text s is stored as both conditions.
    ''' </summary>
    Sub New(ByVal o As Objeto, ByVal s As String)
        OrigenUnico = o
        WhereString = s
        WhereBisqlString = s
    End Sub
    Sub New(ByVal fc As FiltroConsulta)
        Filtro = fc
    End Sub
    ''' <summary>
    ''' A DBNull value yields "X IS NULL", and any other value yields "X=literal", with the literal
    ''' rendered by the object's catalog for its data type.
    ''' </summary>
    Public Sub New(ByVal o As ObjetoConsulta, ByVal r As DataRow)
        If o Is Nothing Then Throw New SydadexArgumentoNulo("o")
        If r Is Nothing Then Throw New SydadexArgumentoNulo("r")
        If r.IsNull(o.CampoAlias) Then
            WhereString = Cadena.Format("{0} IS NULL", o.Objeto.ClausulaSelect)
            WhereBisqlString = Cadena.Format("{0} IS NULL", o.Objeto.IdentificadorEncorchetado)
        Else
            WhereString = Cadena.Format("{0}={1}", o.Objeto.ClausulaSelect, o.Catalogo.ExpresionSQL(r(o.CampoAlias), o.Objeto.TipoDato))
            WhereBisqlString = Cadena.Format("{0}={1}", o.Objeto.IdentificadorEncorchetado, o.Catalogo.ExpresionSQL(r(o.CampoAlias), o.Objeto.TipoDato))
        End If
        OrigenUnico = o.Objeto
    End Sub
    ''' <summary>
    ''' filas is enumerated several times (first row, values, count), so it must yield the same rows
    ''' each time. No rows, or a first row whose table lacks the alias column, gives "X='unknown'".
    ''' </summary>
    Public Sub New(ByVal o As ObjetoConsulta, ByVal filas As IEnumerable(Of DataRow))
        OrigenUnico = o.Objeto
        Dim Prefijo As String = o.Objeto.ClausulaSelect
        Dim PrefijoBiSql As String = o.Objeto.IdentificadorEncorchetado
        Dim r As DataRow = filas.FirstOrDefault
        If (r IsNot Nothing) AndAlso (r.Table.Columns.Contains(o.CampoAlias)) Then
            Dim ids As String()
            'Los nulls son problematicos porque si hay solo nulls, el in(null) da un error,
            'Se deben evitar los duplicados
            ids = filas.Where(Function(r1) Not r1.IsNull(o.CampoAlias)).Select(Function(r1) o.Catalogo.ExpresionSQL(r1(o.CampoAlias), o.Objeto.TipoDato)).ToArray
            ' Equal counts mean no row held a null. Duplicates are then removed, so values
            ' rendered as 5,5 give "X=5" and values 5,7 give "X IN (5,7)".
            If ids.Count = filas.Count Then
                ids = ids.Distinct.ToArray
                If ids.Count = 1 Then
                    WhereString = Cadena.Format("{0}={1}", Prefijo, ids.First)
                    WhereBisqlString = Cadena.Format("{0}={1}", PrefijoBiSql, ids.First)
                Else
                    WhereString = Cadena.Format("{0} IN ({1})", Prefijo, String.Join(",", ids))
                    WhereBisqlString = Cadena.Format("{0} IN ({1})", PrefijoBiSql, String.Join(",", ids))
                End If
            Else
                ' Some rows were null, so NULL is matched separately: all-null input gives "X IS
                ' NULL", and one value v gives "(X IS NULL OR X=v)".
                If ids.Count = 0 Then
                    WhereString = Cadena.Format("{0} IS NULL", Prefijo)
                    WhereBisqlString = Cadena.Format("{0} IS NULL", PrefijoBiSql)
                ElseIf ids.Count = 1 Then
                    WhereString = Cadena.Format("({0} IS NULL OR {0}={1})", Prefijo, ids(0))
                    WhereBisqlString = Cadena.Format("({0} IS NULL OR {0}={1})", PrefijoBiSql, ids(0))
                Else
                    WhereString = Cadena.Format("({0} IS NULL OR {0} IN ({1}))", Prefijo, String.Join(",", ids))
                    WhereBisqlString = Cadena.Format("({0} IS NULL OR {0} IN ({1}))", PrefijoBiSql, String.Join(",", ids))
                End If
            End If
        Else
            WhereString = Cadena.Format("{0}='unknown'", Prefijo)
            WhereBisqlString = Cadena.Format("{0}='unknown'", PrefijoBiSql)
        End If
    End Sub

    Sub New(ByVal os As IEnumerable(Of ObjetoConsulta), ByVal filas As IEnumerable(Of DataRow))
        Me.New(Nothing, os, filas)
    End Sub
    ''' <summary>
    ''' Builds one AND group per row from every object whose alias column exists in the row's table,
    ''' then ORs the groups. For two rows over objects A and B this gives "((A=1 AND B=2) OR (A=3
    ''' AND B IS NULL))". Columns missing from the table are skipped instead of failing.
    ''' </summary>
    Sub New(ByVal jerarquia As ObjetoConsulta, ByVal os As IEnumerable(Of ObjetoConsulta), ByVal filas As IEnumerable(Of DataRow))
        If filas Is Nothing Then Throw New SydadexArgumentoNulo("filas")
        If os Is Nothing Then Throw New SydadexArgumentoNulo("os")

        _Origenes = os.Select(Function(o) o.Objeto).ToList
        Dim eh_No_Lista, eh_No_Lista_BiSql As New List(Of String)
        For Each r As DataRow In filas
            Dim eh_Linea_No_Lista As New List(Of String)
            Dim eh_Linea_No_Lista_BiSql As New List(Of String)
            For Each o As ObjetoConsulta In os
                ' The hierarchy object expands into one condition per level from 0 through the
                ' row's bi_nivel value, so such rows must carry an integer-convertible bi_nivel
                ' column. A row at level 2 constrains levels 0, 1 and 2.
                If Object.ReferenceEquals(o, jerarquia) Then
                    For i As Integer = 0 To CType(r("bi_nivel"), Integer)
                        Dim oc As Objeto = jerarquia.JerarquiasConsulta.OrigenEnPos(i)
                        If Not _Origenes.Contains(oc) Then _Origenes.Add(oc)

                        Dim uo_prefijo As String = oc.ClausulaSelect
                        Dim uo_prefijoBisql As String = oc.IdentificadorEncorchetado

                        Dim campoAlias As String = jerarquia.JerarquiasConsulta.CampoAliasEnPos(i)
                        If r.Table.Columns.Contains(campoAlias) Then
                            If r.IsNull(campoAlias) Then
                                eh_Linea_No_Lista.Add(Cadena.Format("{0} IS NULL", uo_prefijo))
                                eh_Linea_No_Lista_BiSql.Add(Cadena.Format("{0} IS NULL", uo_prefijoBisql))
                            Else
                                ' The literal uses the level origin's data type but the hierarchy
                                ' object's catalog.
                                Dim s As String = o.Catalogo.ExpresionSQL(r(campoAlias), oc.TipoDato)
                                eh_Linea_No_Lista.Add(Cadena.Format("{0}={1}", uo_prefijo, s))
                                eh_Linea_No_Lista_BiSql.Add(Cadena.Format("{0}={1}", uo_prefijoBisql, s))
                            End If
                        End If
                    Next
                Else
                    Dim uo_prefijo As String = o.Objeto.ClausulaSelect
                    Dim uo_prefijoBisql As String = o.Objeto.IdentificadorEncorchetado
                    If r.Table.Columns.Contains(o.CampoAlias) Then
                        If r.IsNull(o.CampoAlias) Then
                            eh_Linea_No_Lista.Add(Cadena.Format("{0} IS NULL", uo_prefijo))
                            eh_Linea_No_Lista_BiSql.Add(Cadena.Format("{0} IS NULL", uo_prefijoBisql))
                        Else
                            Dim s As String = o.Catalogo.ExpresionSQL(r(o.CampoAlias), o.Objeto.TipoDato)
                            eh_Linea_No_Lista.Add(Cadena.Format("{0}={1}", uo_prefijo, s))
                            eh_Linea_No_Lista_BiSql.Add(Cadena.Format("{0}={1}", uo_prefijoBisql, s))
                        End If
                    End If
                End If
            Next
            ' A lone row's group needs no parentheses; with several rows each group is wrapped so
            ' the OR joining them binds correctly.
            If filas.Count = 1 Then
                eh_No_Lista.Add(String.Join(" AND ", eh_Linea_No_Lista))
                eh_No_Lista_BiSql.Add(String.Join(" AND ", eh_Linea_No_Lista_BiSql))
            Else
                eh_No_Lista.Add("(" & String.Join(" AND ", eh_Linea_No_Lista) & ")")
                eh_No_Lista_BiSql.Add("(" & String.Join(" AND ", eh_Linea_No_Lista_BiSql) & ")")
            End If
        Next
        ' With one row the group is used bare; with no rows both strings become "()".
        If eh_No_Lista.Count = 1 Then
            WhereString = eh_No_Lista.First
            WhereBisqlString = eh_No_Lista_BiSql.First
        Else
            WhereString = "(" & String.Join(" OR ", eh_No_Lista) & ")"
            WhereBisqlString = "(" & String.Join(" OR ", eh_No_Lista_BiSql) & ")"
        End If

    End Sub
    Function ClausulaBisql() As String
        If Filtro IsNot Nothing Then Return Filtro.ClausulaBiql
        Return WhereBisqlString
    End Function
End Class
End Namespace
