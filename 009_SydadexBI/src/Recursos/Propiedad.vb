' Wraps one row of the BI_PROPIEDADES table as a typed property inside a Propiedades collection,
' keeping every kind of value in the same few columns: two strings, an integer, a single, a NaN
' flag and a colour. Each public typed setter first stamps TIPO_PROPIEDAD with the matching kind
' and then writes through the private Mi* accessors, so the last setter used decides the recorded
' type. Getters never check that type and just read their columns, so reading Entero after setting
' Font returns whatever VALOR_INTEGER already held.
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos.Repositorio
Imports Sydadex.Framework
Imports System.Drawing

Namespace Recursos
    <AttMetaClase(TiposBase.Propiedad, TiposBase.Propiedades)>
    Public NotInheritable Class Propiedad
        Inherits ClaseBase


        Public Function Propiedades() As Propiedades
            Return Padre()
        End Function
        ''' <summary>
        ''' Casts the row held by the base class; the row must be a BI_PROPIEDADES row or every
        ''' accessor below fails.
        ''' </summary>
        Friend Function PropiedadRow() As dsBingo.BI_PROPIEDADESRow
            Return DataRow()
        End Function

        Public Property TipoPropiedad() As TiposPropiedad
            Get
                Dim t As Type = GetType(TiposPropiedad)
                ' The stored text is matched case-sensitively against the enum names, so any
                ' unknown or renamed value reads as Entero instead of making Enum.Parse throw.
                If [Enum].GetNames(t).Contains(PropiedadRow.TIPO_PROPIEDAD) Then
                    Return [Enum].Parse(t, PropiedadRow.TIPO_PROPIEDAD)
                Else
                    Return TiposPropiedad.Entero
                End If
            End Get
            Set(ByVal Value As TiposPropiedad)
                PropiedadRow.TIPO_PROPIEDAD = Value.ToString
            End Set
        End Property

        Private Property MiValorString1() As String
            Get
                Return PropiedadRow.VALOR_STRING_1
            End Get
            Set(ByVal Value As String)
                PropiedadRow.VALOR_STRING_1 = Value
            End Set
        End Property
        Private Property MiValorString2() As String
            Get
                Return PropiedadRow.VALOR_STRING_2
            End Get
            Set(ByVal Value As String)
                PropiedadRow.VALOR_STRING_2 = Value
            End Set
        End Property
        Private Property MiValorInteger() As Integer
            Get
                Return PropiedadRow.VALOR_INTEGER
            End Get
            Set(ByVal Value As Integer)
                PropiedadRow.VALOR_INTEGER = Value
            End Set
        End Property
        Private Property MiValorSingle() As Single
            Get
                Return PropiedadRow.VALOR_SINGLE
            End Get
            Set(ByVal Value As Single)
                PropiedadRow.VALOR_SINGLE = Value
            End Set
        End Property
        Private Property MiEsSingleNan() As Boolean
            Get
                Return PropiedadRow.ES_SINGLE_NAN
            End Get
            Set(ByVal Value As Boolean)
                PropiedadRow.ES_SINGLE_NAN = Value
            End Set
        End Property
        ''' <summary>
        ''' Two integer sentinels are handled before FromArgb: Integer.MaxValue is written for
        ''' Color.Empty and read back as Empty, while Integer.MinValue reads as red. Any other value
        ''' goes through FromArgb, so a colour set as Color.Blue comes back as an ARGB colour with
        ''' the same value but not as the named Blue.
        ''' </summary>
        Private Property MiColor() As Color
            Get
                If PropiedadRow.COLOR = Integer.MinValue Then
                    Return Color.Red
                ElseIf PropiedadRow.COLOR = Integer.MaxValue Then
                    Return Color.Empty
                Else
                    Return Color.FromArgb(PropiedadRow.COLOR)
                End If
            End Get
            Set(ByVal Value As Color)
                If Value = Color.Empty Then
                    PropiedadRow.COLOR = Integer.MaxValue
                Else
                    PropiedadRow.COLOR = Value.ToArgb
                End If
            End Set
        End Property

        Public Sub New(ByVal misPropiedades As Propiedades, ByVal dr As DataRow)
            MyBase.New(misPropiedades, dr)
        End Sub

        ''' <summary>
        ''' Copies the type, the integer, both strings, the single, the NaN flag and the colour from p. The name
        ''' and ids of this row stay as they are.
        ''' </summary>
        Public Sub CopiarDE(ByVal p As Propiedad)
            ' Throws on Nothing before touching the row, so a failed call leaves this property
            ' unchanged.
            If p Is Nothing Then Throw New General.SydadexArgumentoNulo
            Dim r As dsBingo.BI_PROPIEDADESRow = p.PropiedadRow
            PropiedadRow.VALOR_INTEGER = r.VALOR_INTEGER
            PropiedadRow.VALOR_STRING_1 = r.VALOR_STRING_1
            PropiedadRow.VALOR_STRING_2 = r.VALOR_STRING_2
            PropiedadRow.TIPO_PROPIEDAD = r.TIPO_PROPIEDAD
            PropiedadRow.VALOR_SINGLE = r.VALOR_SINGLE
            PropiedadRow.ES_SINGLE_NAN = r.ES_SINGLE_NAN
            PropiedadRow.COLOR = r.COLOR
        End Sub

        Public Property Valor() As String
            Get
                Return MiValorString1
            End Get
            Set(ByVal Value As String)
                MiValorString1 = Value
            End Set
        End Property

        ''' <summary>
        ''' The value is kept in a Single column, so a Double loses precision on the way in: 0.1
        ''' reads back as about 0.100000001. NaN is not written to the Single at all but to the
        ''' ES_SINGLE_NAN flag, which leaves the previous single untouched.
        ''' </summary>
        Public Property Doble() As Double
            Get
                If MiEsSingleNan Then
                    Return Double.NaN
                Else
                    Return MiValorSingle
                End If
            End Get
            Set(ByVal Value As Double)
                TipoPropiedad = TiposPropiedad.NumeroDecimal
                If Double.IsNaN(Value) Then
                    MiEsSingleNan = True
                Else
                    MiEsSingleNan = False
                    MiValorSingle = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Shares VALOR_INTEGER with Entero and Bool; only the recorded type differs, Enumeracion
        ''' here.
        ''' </summary>
        Public Property TipoDato() As Integer
            Get
                Return PropiedadRow.VALOR_INTEGER
            End Get
            Set(ByVal Value As Integer)
                TipoPropiedad = TiposPropiedad.Enumeracion
                MiValorInteger = Value
            End Set
        End Property

        ''' <summary>
        ''' The family name lives in the first string, the style name in the second and the size in
        ''' the single. Missing strings, a set NaN flag, an unknown family or an unparsable style
        ''' all give Microsoft Sans Serif at 9 points, and a new Font is built on every read.
        ''' </summary>
        Public Property Font() As Font
            Get

                If MiValorString1 = "" Or MiValorString2 = "" Or MiEsSingleNan Then Return New Font("Microsoft Sans Serif", 9)
                Try
                    Dim style As FontStyle = [Enum].Parse(GetType(FontStyle), PropiedadRow.VALOR_STRING_2)
                    Dim family As New FontFamily(PropiedadRow.VALOR_STRING_1)
                    Dim size As Single = MiValorSingle
                    Return New Font(family, size, style)
                Catch ex As Exception
                    Return New Font("Microsoft Sans Serif", 9)
                End Try


            End Get
            Set(ByVal Value As Font)
                TipoPropiedad = TiposPropiedad.Fuente
                ' Setting Nothing clears both strings but keeps the old size, which is enough to
                ' make the getter fall back to the default font.
                If Value IsNot Nothing Then
                    MiValorString1 = Value.FontFamily.Name
                    ' FontStyle.ToString gives names such as "Bold, Italic", which Enum.Parse in
                    ' the getter reads back as the combined flags.
                    MiValorString2 = Value.Style.ToString
                    MiValorSingle = Value.Size
                Else
                    MiValorString1 = ""
                    MiValorString2 = ""
                End If
            End Set
        End Property

        Public Property Entero() As Integer
            Get
                Return MiValorInteger
            End Get
            Set(ByVal Value As Integer)
                TipoPropiedad = TiposPropiedad.Entero
                MiValorInteger = Value
            End Set
        End Property

        Public Property Color() As Color
            Get
                Return MiColor
            End Get
            Set(ByVal Value As Color)
                TipoPropiedad = TiposPropiedad.Color
                MiColor = Value
            End Set
        End Property

        ''' <summary>
        ''' Any nonzero integer reads as True, so a value written by Entero or TipoDato also answers
        ''' here; the setter writes only 1 or 0.
        ''' </summary>
        Public Property [Bool]() As Boolean
            Get
                Return MiValorInteger <> 0
            End Get
            Set(ByVal Value As Boolean)
                TipoPropiedad = TiposPropiedad.Booleano
                MiValorInteger = IIf(Value, 1, 0)
            End Set
        End Property

    End Class

End Namespace
