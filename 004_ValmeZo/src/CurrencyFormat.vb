' Currency column format made of a decimal count and a currency symbol, turned into either a
' display pattern or a Currency web format.
Imports Sydadex.Sql

<SDL("CURRENCY FORMAT")> _
<Description(GetType(Language.Literals), "Currency")> _
Public Class CurrencyFormat
	Implements IFormat

	<DontSerializeDefaultValue> _
    Public Property NumberOfDecimals As Integer
    Public Property CurrencySymbol As String

    ''' <summary>
    ''' The symbol is taken from the current thread culture once, when the object is built, and
    ''' NumberOfDecimals stays 0.
    ''' </summary>
    Public Sub New()
		CurrencySymbol = CurrentThread.CurrentCulture.NumberFormat.CurrencySymbol
    End Sub

    Public Sub New(ByVal numberOfDecimals As Integer)
		CurrencySymbol = CurrentThread.CurrentCulture.NumberFormat.CurrencySymbol
        Me.NumberOfDecimals = numberOfDecimals
    End Sub

    Public Shared Function GetDisplayFormat(ByVal decimals As Integer, ByVal symbol As String) As String
		' The culture's NumberFormatInfo is cloned so that overriding the symbol and digit count
		' changes only the copy. DisplayCurrencyPattern then builds the pattern from that copy.
		Dim nfi = CType(CurrentThread.CurrentCulture.NumberFormat.Clone(), Globalization.NumberFormatInfo)
		nfi.CurrencySymbol = symbol
		nfi.CurrencyDecimalDigits = decimals
		Return nfi.DisplayCurrencyPattern()
    End Function

    Public Function DisplayFormat() As String Implements IFormat.DisplayFormat
		Return GetDisplayFormat(Me.NumberOfDecimals, Me.CurrencySymbol)
    End Function

    Public Function ToWebFormat() As ColumnFormatWeb Implements IFormat.ToWebFormat
		Return New ColumnFormatWeb() With {.ColumnFormatType = ColumnFormatType.Currency, .NumberDecimalDigits = Me.NumberOfDecimals, .CurrencySymbol = Me.CurrencySymbol}
    End Function

End Class
