' Wraps rows of the conditional-format table as objects that belong to a query object, and turns
' each row's settings into formula text, SQL select expressions and display colors.
' FormatoCondicional reads and writes its values directly on its typed data row, falling back to
' defaults when stored text or sentinel numbers are not usable. FormulaCondicional builds the core
' expression from the format type; FormulaBisql and FormulaSQL wrap it for the query's own
' translators, and CampoAlias names the resulting column. FormatosCondicionales is the
' per-query-object collection that creates, enumerates and adds these formats.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports System.Drawing
Imports Sydadex.Framework.General
Imports Sydadex.Framework.Reflection
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>
    ''' Each instance reads and writes one BI_FORMATOS_CONDICIONALES row; the navigation functions
    ''' below walk up the parent chain and will fail if any link in that chain is missing.
    ''' </summary>
    <AttMetaClase(TiposBase.FormatoCondicional, TiposBase.FormatosCondicionales)> Public NotInheritable Class FormatoCondicional
        Inherits ClaseBase


#Region "Padres"

        Public Function FormatosCondicionales() As FormatosCondicionales
            Return Padre()
        End Function
        Public Function ObjetoConsulta() As ObjetoConsulta
            Return Me.FormatosCondicionales.ObjetoConsulta
        End Function
        Public Overloads Function Consulta() As Consulta
            Return Me.FormatosCondicionales.ObjetoConsulta.Consulta
        End Function
        Public Function Panel() As Panel
            Return Me.FormatosCondicionales.ObjetoConsulta.Consulta.Panel
        End Function
        Public Function Informe() As Informe
            Return Me.FormatosCondicionales.ObjetoConsulta.Consulta.Panel.Informe
        End Function
        Public Function Aplicacion() As Aplicacion
            Return Me.FormatosCondicionales.ObjetoConsulta.Consulta.Panel.Informe.Aplicacion
        End Function

#End Region

        ''' <summary>
        ''' Backing store for Indicador: a null ID_INDICADOR means no explicit indicator, and
        ''' assigning Nothing writes that null back to the row.
        ''' </summary>
        Private Property MiIndicador() As ObjetoConsulta
            Get
                If Not FormatoCondicionalRow.IsID_INDICADORNull Then
                    Return BuscarPrimo(FormatoCondicionalRow.ID_INDICADOR, Repo.Ds.BI_OBJETOS_CONSULTA)
                Else : Return Nothing
                End If
            End Get
            Set(ByVal value As ObjetoConsulta)
                If value Is Nothing Then
                    FormatoCondicionalRow.SetID_INDICADORNull()
                Else
                    FormatoCondicionalRow.ID_INDICADOR = value.Id
                End If
            End Set
        End Property

        Friend Function FormatoCondicionalRow() As dsBingo.BI_FORMATOS_CONDICIONALESRow
            Return DataRow()
        End Function

        Public Property Formula() As String
            Get
                Return FormatoCondicionalRow.FORMULA
            End Get
            Set(ByVal value As String)
                FormatoCondicionalRow.FORMULA = value
            End Set
        End Property

#Region "Colores"

        ''' <summary>
        ''' The color columns share one encoding: Integer.MinValue means use the built-in default,
        ''' Integer.MaxValue means Color.Empty, and any other value is an ARGB integer. Empty needs
        ''' its own marker because Color.Empty.ToArgb gives 0, which would read back as a
        ''' transparent color and not as Empty.
        ''' </summary>
        Public Property ColorFondo() As Color
            Get
                If FormatoCondicionalRow.COLOR_FONDO = Integer.MinValue Then
                    Return Color.FromArgb(99, 190, 123)
                ElseIf FormatoCondicionalRow.COLOR_FONDO = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(FormatoCondicionalRow.COLOR_FONDO)
                End If
            End Get
            Set(ByVal value As Color)
                If value = Color.Empty Then
                    FormatoCondicionalRow.COLOR_FONDO = Integer.MaxValue
                Else
                    FormatoCondicionalRow.COLOR_FONDO = value.ToArgb
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same encoding as ColorFondo, with black as the default.
        ''' </summary>
        Public Property ColorLetra() As Color
            Get
                If FormatoCondicionalRow.COLOR_LETRA = Integer.MinValue Then
                    Return Color.Black
                ElseIf FormatoCondicionalRow.COLOR_LETRA = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(FormatoCondicionalRow.COLOR_LETRA)
                End If
            End Get
            Set(ByVal value As Color)
                If value = Color.Empty Then
                    FormatoCondicionalRow.COLOR_LETRA = Integer.MaxValue
                Else
                    FormatoCondicionalRow.COLOR_LETRA = value.ToArgb
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same encoding; ColorMin is the low end of the color scale used by ColorPorcentual.
        ''' </summary>
        Public Property ColorMin() As Color
            Get
                If FormatoCondicionalRow.COLOR_MIN = Integer.MinValue Then
                    Return Color.FromArgb(248, 105, 107)
                ElseIf FormatoCondicionalRow.COLOR_MIN = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(FormatoCondicionalRow.COLOR_MIN)
                End If
            End Get
            Set(ByVal value As Color)
                If value = Color.Empty Then
                    FormatoCondicionalRow.COLOR_MIN = Integer.MaxValue
                Else
                    FormatoCondicionalRow.COLOR_MIN = value.ToArgb
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same encoding; only read by ColorPorcentual for three-color scales.
        ''' </summary>
        Public Property ColorMedio() As Color
            Get
                If FormatoCondicionalRow.COLOR_MEDIO = Integer.MinValue Then
                    Return Color.FromArgb(255, 235, 132)
                ElseIf FormatoCondicionalRow.COLOR_MEDIO = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(FormatoCondicionalRow.COLOR_MEDIO)
                End If
            End Get
            Set(ByVal value As Color)
                If value = Color.Empty Then
                    FormatoCondicionalRow.COLOR_MEDIO = Integer.MaxValue
                Else
                    FormatoCondicionalRow.COLOR_MEDIO = value.ToArgb
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same encoding; ColorMax is the high end of the color scale.
        ''' </summary>
        Public Property ColorMax() As Color
            Get
                If FormatoCondicionalRow.COLOR_MAX = Integer.MinValue Then
                    Return Color.FromArgb(99, 190, 123)
                ElseIf FormatoCondicionalRow.COLOR_MAX = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(FormatoCondicionalRow.COLOR_MAX)
                End If
            End Get
            Set(ByVal value As Color)
                If value = Color.Empty Then
                    FormatoCondicionalRow.COLOR_MAX = Integer.MaxValue
                Else
                    FormatoCondicionalRow.COLOR_MAX = value.ToArgb
                End If
            End Set
        End Property

#End Region

#Region "Tipos"

        ''' <summary>
        ''' The type is stored as the enum member name. A null-free string that is not an exact,
        ''' case-sensitive member name makes the getter return Rango3Colores rather than fail in
        ''' Enum.Parse.
        ''' </summary>
        Public Property TipoFormato() As TiposFormatoCondicional
            Get
                Dim tp As Type = GetType(TiposFormatoCondicional)
                If tp.GetEnumNames.Contains(FormatoCondicionalRow.TIPO_FORMATO) Then
                    Return [Enum].Parse(tp, FormatoCondicionalRow.TIPO_FORMATO)
                Else : Return TiposFormatoCondicional.Rango3Colores
                End If
            End Get
            Set(ByVal value As TiposFormatoCondicional)
                FormatoCondicionalRow.TIPO_FORMATO = value.ToString
                ' The generated Nombre depends on the type, so a change of type also triggers the
                ' name-changed handling.
                NombreCambiado_Click()
            End Set
        End Property

        ''' <summary>
        ''' Same name-based storage as TipoFormato; unknown text reads as Porcentual.
        ''' </summary>
        Public Property TipoEscala() As TiposEscala
            Get
                Dim tp As Type = GetType(TiposEscala)
                If tp.GetEnumNames.Contains(FormatoCondicionalRow.TIPO_ESCALA) Then
                    Return [Enum].Parse(tp, FormatoCondicionalRow.TIPO_ESCALA)
                Else : Return TiposEscala.Porcentual
                End If
            End Get
            Set(ByVal value As TiposEscala)
                FormatoCondicionalRow.TIPO_ESCALA = value.ToString
            End Set
        End Property

        ''' <summary>
        ''' Same name-based storage; unknown text reads as Top.
        ''' </summary>
        Public Property TipoTopbottom() As TiposTopBottom
            Get
                Dim tp As Type = GetType(TiposTopBottom)
                If tp.GetEnumNames.Contains(FormatoCondicionalRow.TIPO_TOPBOTTOM) Then
                    Return [Enum].Parse(tp, FormatoCondicionalRow.TIPO_TOPBOTTOM)
                Else : Return TiposTopBottom.Top
                End If
            End Get
            Set(ByVal value As TiposTopBottom)
                FormatoCondicionalRow.TIPO_TOPBOTTOM = value.ToString
            End Set
        End Property
        ''' <summary>
        ''' Same name-based storage; unknown text reads as Celda.
        ''' </summary>
        Public Property SubtipoTopbottom() As SubTiposTopBottom
            Get
                Dim tp As Type = GetType(SubTiposTopBottom)
                If tp.GetEnumNames.Contains(FormatoCondicionalRow.SUBTIPO_TOPBOTTOM) Then
                    Return [Enum].Parse(tp, FormatoCondicionalRow.SUBTIPO_TOPBOTTOM)
                Else : Return SubTiposTopBottom.Celda
                End If
            End Get
            Set(ByVal value As SubTiposTopBottom)
                FormatoCondicionalRow.SUBTIPO_TOPBOTTOM = value.ToString
            End Set
        End Property

        ''' <summary>
        ''' Same name-based storage; unknown text reads as Entre.
        ''' </summary>
        Public Property TipoIntervalo() As TiposIntervalo
            Get
                Dim tp As Type = GetType(TiposIntervalo)
                If tp.GetEnumNames.Contains(FormatoCondicionalRow.TIPO_INTERVALO) Then
                    Return [Enum].Parse(tp, FormatoCondicionalRow.TIPO_INTERVALO)
                Else : Return TiposIntervalo.Entre
                End If
            End Get
            Set(ByVal value As TiposIntervalo)
                FormatoCondicionalRow.TIPO_INTERVALO = value.ToString
            End Set
        End Property

#End Region

#Region "Valores"

        ''' <summary>
        ''' Kept as text so that FormulaCondicional can insert it either bare or quoted, depending
        ''' on the indicator's data type.
        ''' </summary>
        Public Property IntervaloMin() As String
            Get
                Return FormatoCondicionalRow.INTERVALO_MIN
            End Get
            Set(ByVal value As String)
                FormatoCondicionalRow.INTERVALO_MIN = value
                NombreCambiado_Click()
            End Set
        End Property
        Public Property IntervaloMax() As String
            Get
                Return FormatoCondicionalRow.INTERVALO_MAX
            End Get
            Set(ByVal value As String)
                FormatoCondicionalRow.INTERVALO_MAX = value
                NombreCambiado_Click()
            End Set
        End Property

        Public Property ValorTopbottom() As Single
            Get
                Return FormatoCondicionalRow.VALOR_TOPBOTTOM
            End Get
            Set(ByVal value As Single)
                FormatoCondicionalRow.VALOR_TOPBOTTOM = value
            End Set
        End Property

        ''' <summary>
        ''' ValorMin, ValorMedio and ValorMax appear in the generated Nombre and set where the
        ''' middle color falls in ColorPorcentual, so their setters also trigger the name-changed
        ''' handling.
        ''' </summary>
        Public Property ValorMin() As Single
            Get
                Return FormatoCondicionalRow.VALOR_MIN
            End Get
            Set(ByVal value As Single)
                FormatoCondicionalRow.VALOR_MIN = value
                NombreCambiado_Click()
            End Set
        End Property
        Public Property ValorMedio() As Single
            Get
                Return FormatoCondicionalRow.VALOR_MEDIO
            End Get
            Set(ByVal value As Single)
                FormatoCondicionalRow.VALOR_MEDIO = value
                NombreCambiado_Click()
            End Set
        End Property
        Public Property ValorMax() As Single
            Get
                Return FormatoCondicionalRow.VALOR_MAX
            End Get
            Set(ByVal value As Single)
                FormatoCondicionalRow.VALOR_MAX = value
                NombreCambiado_Click()
            End Set
        End Property

#End Region

        Public Property ColorearAbajo() As Boolean
            Get
                Return FormatoCondicionalRow.COLOREAR_ABAJO
            End Get
            Set(ByVal value As Boolean)
                FormatoCondicionalRow.COLOREAR_ABAJO = value
            End Set
        End Property
        Public Property ColorearArriba() As Boolean
            Get
                Return FormatoCondicionalRow.COLOREAR_ARRIBA
            End Get
            Set(ByVal value As Boolean)
                FormatoCondicionalRow.COLOREAR_ARRIBA = value
            End Set
        End Property

        Public Sub New(ByVal padre As FormatosCondicionales, ByVal dr As System.Data.DataRow)
            MyBase.New(padre, dr)
        End Sub

        ''' <summary>
        ''' An explicit name always wins; only an empty base name produces a name built from the
        ''' type and its values.
        ''' </summary>
        Public Overrides Property Nombre() As String
            Get
                Dim e As New EnumItem(TipoFormato)
                If MyBase.Nombre <> "" Then Return MyBase.Nombre
                If TipoFormato = TiposFormatoCondicional.Intervalo Then
                    ' For example an interval with IntervaloMin "10" and IntervaloMax "20" reads
                    ' as the EnumItem text of the type followed by " [10, 20]".
                    Return Cadena.Format("{0} [{1}, {2}]", e.ToString, IntervaloMin, IntervaloMax)
                ElseIf TipoFormato = TiposFormatoCondicional.Rango3Colores Then
                    Return Cadena.Format("{0} [{1}, {2}, {3}]", e.ToString, ValorMin, ValorMedio, ValorMax)
                ElseIf TipoFormato = TiposFormatoCondicional.Rango2Colores Then
                    Return Cadena.Format("{0} [{1}, {2}]", e.ToString, ValorMin, ValorMax)
                Else
                    Return e.ToString
                End If
            End Get
            Set(ByVal value As String)
                MyBase.Nombre = value
            End Set
        End Property

        ''' <summary>
        ''' Pivot number 0 means the plain column; e.g. with Id 42 and nPivot 3 the alias is
        ''' "_fcond42_pivot3", and with nPivot 0 it is "_fcond42".
        ''' </summary>
        Public Function CampoAlias(ByVal nPivot As Integer) As String
            If nPivot = 0 Then Return CampoAlias() Else Return Me.CampoAlias & "_pivot" & nPivot
        End Function

        Public Function CampoAlias() As String
            Return "_fcond" & Me.Id
        End Function

        ''' <summary>
        ''' Strips any leading '=' and, for free formulas only, wraps the text in parentheses so it
        ''' stays one expression when the query's translator embeds it.
        ''' </summary>
        Public Function FormulaBisql() As String
            Dim f As String = FormulaCondicional().TrimStart("="c)
            If TipoFormato = TiposFormatoCondicional.Formula Then f = "(" & f & ")"
            Return Consulta.BisqlFormula(f)
        End Function

        ''' <summary>
        ''' Stored formulas refer to query objects as [Id]; the getter swaps each to [Nombre] for
        ''' display, using every object of the owning query.
        ''' </summary>
        Public Property FormulaHumana() As String
            Get
                Dim formula As String = FormulaCondicional()
                For Each o As ObjetoConsulta In Consulta.ObjetosConsulta
                    formula = formula.Replace("[" & o.Id & "]", "[" & o.Nombre & "]")
                Next
                Return formula
            End Get
            Set(ByVal value As String)
                ' Reverse of the getter: a pass per query object turns [Nombre] back into [Id]. An
                ' orphaned format throws before any text is changed.
                Dim formula As String = value
                If FormatosCondicionales Is Nothing Then Throw New SydadexException("Se ha encontrado un formato condicional huérfano")
                If FormatosCondicionales.ObjetoConsulta Is Nothing Then Throw New SydadexException("Se ha encontrado un 'formatos condicionales' huérfano")
                If Consulta() Is Nothing Then Throw New SydadexException("Se ha encontrado un formato condicional que no pertenece a ninguna consulta")
                For Each o As ObjetoConsulta In Consulta.ObjetosConsulta
                    Dim nombreDentroCorchetes As String = "[" & o.Nombre & "]"
                    formula = formula.Replace(nombreDentroCorchetes, "[" & o.Id & "]")
                    ' After the exact-case replacement, any remaining match must differ in case.
                    ' The first such spelling is taken from the formula itself and all copies with
                    ' that exact spelling are replaced; copies spelled in a different case again
                    ' are left as they are.
                    Dim fl As String = formula.ToUpperInvariant
                    If fl.Contains(nombreDentroCorchetes.ToUpperInvariant) Then
                        'Lo buscamos ignorando el Case:
                        Dim inicio As Integer = fl.IndexOf(nombreDentroCorchetes.ToUpperInvariant, StringComparison.OrdinalIgnoreCase)
                        nombreDentroCorchetes = formula.Substring(inicio, nombreDentroCorchetes.Length)
                        formula = formula.Replace(nombreDentroCorchetes, "[" & o.Id & "]")
                    End If
                Next
                Me.Formula = formula
            End Set
        End Property

        ''' <summary>
        ''' True for every type except the two color scales, i.e. the formats whose result is a
        ''' yes/no condition per row instead of a value to map to a color.
        ''' </summary>
        Public Function EsFormatoBooleano() As Boolean
            Return Not (TipoFormato = TiposFormatoCondicional.Rango2Colores Or TipoFormato = TiposFormatoCondicional.Rango3Colores)
        End Function
        ''' <summary>
        ''' Builds the expression in the query's formula language, with the indicator written as
        ''' [Id]. Color scales return a number, TopBottom and Intervalo return a condition, and
        ''' other types return the stored Formula.
        ''' </summary>
        Public Function FormulaCondicional() As String
            Select Case Me.TipoFormato
                Case TiposFormatoCondicional.Rango2Colores, TiposFormatoCondicional.Rango3Colores
                    Select Case Me.TipoEscala
                        Case TiposEscala.Ranking
                            ' Ranking gives the row's position as a percentage of the row count;
                            ' with 4 rows ordered by the indicator, the third row gives 100*3/4 =
                            ' 75.
                            Return Cadena.Format("100*RunningSum(1) Over (ORDER BY [{0}])/Sum(1)", Indicador.Id)
                        Case TiposEscala.Porcentual
                            ' Porcentual gives the running total of the indicator as a percentage
                            ' of its full sum, in ascending order of the indicator.
                            Return Cadena.Format("100*RunningSum([{0}]) OVER (ORDER BY [{0}])/Sum([{0}])", Indicador.Id)
                        Case TiposEscala.ValorFijoPct
                            Return Cadena.Format("100*[{0}]", Indicador.Id)
                        Case Else
                            Return Cadena.Format("[{0}]", Indicador.Id)
                    End Select
                Case TiposFormatoCondicional.TopBottom
                    ' Top orders descending so that the running count starts at the largest
                    ' values; Bottom keeps ascending order.
                    Dim desc As String = CStr(IIf(Me.TipoTopbottom = TiposTopBottom.Top, " DESC", ""))
                    Select Case Me.SubtipoTopbottom
                        Case SubTiposTopBottom.Celda
                            ' Counts rows: with indicator Id 7, Top and ValorTopbottom 5 the
                            ' condition reads "RunningSum(1) OVER (ORDER BY [7] DESC)<=5", true
                            ' for the first five rows.
                            Return Cadena.Format("RunningSum(1) OVER (ORDER BY [{0}]{2})<={1}", Indicador.Id, Me.ValorTopbottom, desc)
                        Case SubTiposTopBottom.PorcentajeCelda
                            Return Cadena.Format("100*RunningSum(1) OVER (ORDER BY [{0}]{2})/sum(1)<={1}", Indicador.Id, Me.ValorTopbottom, desc)
                        Case SubTiposTopBottom.PorcentajeIndicador
                            Return Cadena.Format("100*RunningSum([{0}]) OVER (ORDER BY [{0}]{2})/sum([{0}])<={1}", Indicador.Id, Me.ValorTopbottom, desc)
                        Case Else
                            Return Me.Formula
                    End Select
                Case TiposFormatoCondicional.Intervalo
                    Dim vmax As String = Me.IntervaloMax.ToString
                    Dim vmin As String = Me.IntervaloMin.ToString
                    ' Character indicators need their bounds as quoted string literals; other
                    ' types insert the text as written.
                    If Indicador.TipoDato = Catalogos.TiposDatoBNG.Caracter Then
                        vmax = """" & vmax & """"
                        vmin = """" & vmin & """"
                    End If
                    ' Entre includes both ends. Every other interval type compares against
                    ' IntervaloMin only, e.g. MayorQue with min "100" on Id 7 gives "([7] > 100)".
                    If TipoIntervalo = TiposIntervalo.Entre Then
                        Return Cadena.Format("([{0}] >= {1}  AND [{0}] <= {2})", Indicador.Id, vmin, vmax)
                    Else
                        Return Cadena.Format("([{0}] {1} {2})", Indicador.Id, Me.OperadorIntervalo, vmin)
                    End If
                Case Else
                    ' Free formulas may be typed with a leading '=' and surrounding spaces, which
                    ' are removed here.
                    Return Formula.Trim.TrimStart("="c)
            End Select

        End Function

        ''' <summary>
        ''' Produces the select-list item "&lt;sql&gt; AS &lt;alias&gt;" for the unpivoted column.
        ''' </summary>
        Public Function FormulaSQL() As String
            Dim f As String = FormulaCondicional()

            ' Condition types become 1 where true and NULL elsewhere, so the column can be read as
            ' a flag; color scales keep their numeric value.
            If New TiposFormatoCondicional() {TiposFormatoCondicional.Formula, _
                                              TiposFormatoCondicional.TopBottom, _
                                              TiposFormatoCondicional.Intervalo}.Contains(TipoFormato) Then _
            f = Cadena.Format("CASE WHEN {0} THEN 1 END", f)

            Return Cadena.Format("{0} AS {1}", Consulta.FormulaToSql(f), Me.CampoAlias)
        End Function

        ''' <summary>
        ''' Maps the interval type to its comparison operator; a type with no operator of its own,
        ''' such as Entre, yields "?".
        ''' </summary>
        Public Function OperadorIntervalo() As String
            Select Case TipoIntervalo
                Case TiposIntervalo.Distinto : Return "<>"
                Case TiposIntervalo.Igual : Return "="
                Case TiposIntervalo.MayorIgualQue : Return ">="
                Case TiposIntervalo.MayorQue : Return ">"
                Case TiposIntervalo.MenorIgualQue : Return "<="
                Case TiposIntervalo.MenorQue : Return "<"
                Case Else : Return "?"
            End Select
        End Function
        ''' <summary>
        ''' pct is a fraction from 0 to 1; values outside that range clamp to the end colors, and
        ''' values inside are blended channel by channel, alpha included.
        ''' </summary>
        Public Function ColorPorcentual(ByVal pct As Single) As System.Drawing.Color
            If pct < 0 Then
                Return ColorMin
            ElseIf pct > 1 Then
                Return ColorMax
            Else
                Dim clmin As System.Drawing.Color = Me.ColorMin
                Dim clmax As System.Drawing.Color = Me.ColorMax

                If Me.TipoFormato = TiposFormatoCondicional.Rango3Colores Then
                    Dim rango As Single = Me.ValorMax - Me.ValorMin
                    ' The middle color's position is where ValorMedio falls between ValorMin and
                    ' ValorMax; a zero range puts it at 0, so any pct above 0 uses the upper
                    ' segment.
                    Dim cpctMedio As Single = If(rango = 0, 0.0F, (Me.ValorMedio - Me.ValorMin) / rango)
                    ' Each half is rescaled back to 0..1. With ValorMin 0, ValorMedio 50 and
                    ' ValorMax 100 the middle is 0.5, and pct 0.75 becomes (0.75-0.5)/0.5 = 0.5,
                    ' halfway between ColorMedio and ColorMax.
                    If pct > cpctMedio Then
                        clmin = Me.ColorMedio
                        pct = (pct - cpctMedio) / (1 - cpctMedio)
                    Else
                        clmax = Me.ColorMedio
                        If cpctMedio <> 0 Then pct = pct / cpctMedio
                    End If
                End If

                ' Linear blend per channel; assigning the Single result to a Byte rounds it. An
                ' Empty end color has every channel at 0, so the blend fades toward transparent
                ' black.
                Dim a As Byte = clmin.A * (1 - pct) + clmax.A * pct
                Dim r As Byte = clmin.R * (1 - pct) + clmax.R * pct
                Dim g As Byte = clmin.G * (1 - pct) + clmax.G * pct
                Dim b As Byte = clmin.B * (1 - pct) + clmax.B * pct
                Return Color.FromArgb(a, r, g, b)
            End If
        End Function

        ''' <summary>
        ''' With no explicit indicator stored, the format applies to the query object that owns its
        ''' collection.
        ''' </summary>
        Public Property Indicador() As ObjetoConsulta
            Get
                Dim o As ObjetoConsulta = MiIndicador
                If o Is Nothing Then Return Me.FormatosCondicionales.ObjetoConsulta Else Return o
            End Get
            Set(ByVal value As ObjetoConsulta)
                MiIndicador = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Collection of the formats that belong to one query object; it has no data row of its own and
    ''' takes its children from BI_FORMATOS_CONDICIONALES.
    ''' </summary>
    <AttMetaClase(TiposBase.FormatosCondicionales, TiposBase.ObjetoConsulta)> Public NotInheritable Class FormatosCondicionales
        Inherits ClaseBase
        Implements IEnumerable(Of FormatoCondicional)

        ''' <summary>
        ''' Built with no row, so the name is set here and the child table is registered before any
        ''' child is read.
        ''' </summary>
        Public Sub New(ByVal padre As ObjetoConsulta)
            MyBase.New(padre, Nothing)
            Me.Nombre = "Formatos condicionales"
            DefineHijos(Repo.Ds.BI_FORMATOS_CONDICIONALES)
        End Sub

        Public Function ObjetoConsulta() As ObjetoConsulta
            Return Padre()
        End Function

        ''' <summary>
        ''' Factory used by the base class to wrap each child row as a FormatoCondicional.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As Core.ClaseBase
            Return New FormatoCondicional(Me, dr)
        End Function

        ''' <summary>
        ''' Copies the children into a new list first, so the typed enumeration runs over a snapshot
        ''' taken at the time of the call.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of FormatoCondicional) Implements System.Collections.Generic.IEnumerable(Of FormatoCondicional).GetEnumerator
            Dim lst As New List(Of FormatoCondicional)
            For Each e As FormatoCondicional In Hijos()
                lst.Add(e)
            Next
            Return lst.GetEnumerator
        End Function

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function


        ''' <summary>
        ''' Creates a row with a fresh id linked to the parent query object, adds it to the child
        ''' table and returns a wrapper for it.
        ''' </summary>
        Public Function NuevoFormatoCondicional() As FormatoCondicional
            Dim nuevaFila As dsBingo.BI_FORMATOS_CONDICIONALESRow = TablaHijosNewRow()
            nuevaFila.ID_FORMATO_CONDICIONAL = Repo.NuevoId
            nuevaFila.ID_OBJETO_CONSULTA = Padre.Id
            ' An empty name makes Nombre generate its text from the format type and values.
            nuevaFila.NOMBRE = ""
            TablaHijosRows.Add(nuevaFila)
            Return New FormatoCondicional(Me, nuevaFila)
        End Function

    End Class

End Namespace
