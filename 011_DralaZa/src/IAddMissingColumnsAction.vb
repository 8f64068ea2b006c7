Imports System.Data.Common

Public Interface IAddMissingColumnsAction
    ''' <summary>
    ''' Returns SQL text for the given reader; its content depends on each implementation.
    ''' </summary>
    Function SqlAlterTable(reader As DbDataReader) As String
End Interface
