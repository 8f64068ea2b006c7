' Describes how a web column's values should be displayed and turns that description into a format
' string. DisplayFormat picks a case by ColumnFormatType. The currency, number and percentage
' cases pass the stored digits, separator flag and symbol to their format helpers.
Imports Sydadex.Sql

Public Class ColumnFormatWeb
    Implements IColumnFormatWeb

    Public Property ColumnFormatType As ColumnFormatType = ColumnFormatType.Text Implements IColumnFormatWeb.ColumnFormatType
    Public Property NumberDecimalDigits As Integer = 0 Implements IColumnFormatWeb.NumberDecimalDigits
    Public Property ShowThousandsSeparator As Boolean = True Implements IColumnFormatWeb.ShowThousandsSeparator
    Public Property DateFormat As String = "d" Implements IColumnFormatWeb.DateFormat
    Public Property CurrencySymbol As String = "€" Implements IColumnFormatWeb.CurrencySymbol

    ''' <summary>
    ''' Text returns an empty string and Date returns DateFormat as stored (default "d"). Any type
    ''' not listed returns Nothing, so callers must handle both an empty result and a null one.
    ''' </summary>
    Public Function DisplayFormat() As String

        Select Case Me.ColumnFormatType
            Case ValmeZo.ColumnFormatType.Text : Return String.Empty
            Case ValmeZo.ColumnFormatType.Currency : Return CurrencyFormat.GetDisplayFormat(Me.NumberDecimalDigits, Me.CurrencySymbol)
            Case ValmeZo.ColumnFormatType.Date : Return Me.DateFormat
            Case ValmeZo.ColumnFormatType.Number : Return NumberFormat.GetDisplayFormat(Me.NumberDecimalDigits, Me.ShowThousandsSeparator)
            Case ValmeZo.ColumnFormatType.Percentage : Return PercentageFormat.GetDisplayFormat(Me.NumberDecimalDigits)
            Case Else : Return Nothing
        End Select

    End Function

End Class
