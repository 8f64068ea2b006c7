Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeParameter
    ''' <summary>
    ''' The kind of parameter that holds values of the type: numbers, dates and booleans as such,
    ''' anything else as text.
    ''' </summary>
    <Extension>
    Public Function ToParameterDataType(type As Type) As ParametersDataType
        type = If(Nullable.GetUnderlyingType(type), type)
        Select Case Type.GetTypeCode(type)
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return ParametersDataType.Numeric
            Case TypeCode.DateTime
                Return ParametersDataType.Date
            Case TypeCode.Boolean
                Return ParametersDataType.Boolean
            Case Else
                Return ParametersDataType.String
        End Select
    End Function
End Module
