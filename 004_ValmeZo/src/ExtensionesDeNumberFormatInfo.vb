Option Strict On
Imports System.Globalization
Imports System.Runtime.CompilerServices

Public Module ExtensionesDeNumberFormatInfo
    ''' <summary>
    ''' Devuelve las patrones de formato para los simbolos positivos de separador
    ''' </summary>
    ''' <remarks>
    ''' El primer símbolo dolar ($) indica el lugar en que se algregará el símbolo
    ''' de currency. La n indica el lugar que ocupa el valor de la cantidad.
    ''' </remarks>
    Private ReadOnly PositivePatterns() As String = New String() _
        {"$n", "n$", "$ n", "n $"}

    ''' <summary>
    ''' Devuelve las patrones de formato para los simbolos negativos de separador
    ''' </summary>
    ''' <remarks>
    ''' El símbolo menos (-) indica el lugar en que se algregará el signo,
    ''' para indicar que el dato es negativo. El símbolo dolar ($) indica el
    ''' lugar en que se algregará el símbolo de currency. La n indica el lugar que ocupa 
    ''' el valor de la cantidad.
    ''' </remarks>
    Private ReadOnly NegativePatternStrings() As String = New String() _
        {"($n)", "-$n", "$-n", "$n-", "(n$)", "-n$", "n-$", "n$-", "-n $", _
        "-$ n", "n $-", "$ n-", "$ -n", "n- $", "($ n)", "(n $)"}

    ''' <summary>
    ''' Devuelve el patron de currency mostrando el simbolo cuando corresponda a la cultura
    ''' actual
    ''' </summary>
    <Extension()>
    Public Function DisplayCurrencyPattern(nf As System.Globalization.NumberFormatInfo) As String
        Dim info = CurrentThread.CurrentCulture.NumberFormat
        If nf.CurrencySymbol = info.CurrencySymbol Then
            Return String.Format("C{0}", nf.CurrencyDecimalDigits)
        Else
            Dim shape = "#,0"
            If nf.CurrencyDecimalDigits > 0 Then
                Dim decimales = New String("0"c, nf.CurrencyDecimalDigits)
                shape += String.Format(".{0}", decimales)
            End If
            Dim simbol = nf.CurrencySymbol.Replace(".", "\.")
            Dim positivepattern = PositivePatterns.ElementAt(nf.CurrencyPositivePattern)
            Dim negativepattern = NegativePatternStrings.ElementAt(nf.CurrencyNegativePattern)
            Dim positive = positivepattern.Replace("n", shape).Replace("$", simbol)
            If negativepattern.Replace("-n", String.Empty) <> positivepattern Then
                Dim negative = negativepattern.Replace("n", shape).Replace("$", simbol)
                Return String.Format("{0};{1}", positive, negative)
            Else
                Return positive
            End If
        End If
    End Function

End Module
