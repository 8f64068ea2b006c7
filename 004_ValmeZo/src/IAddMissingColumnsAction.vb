Imports System.Data.Common

''' <summary>
''' The action that adds to a load's target table the columns its source has and the table lacks.
''' The program that loads the ETL actions supplies it.
''' </summary>
Public Interface IAddMissingColumnsAction
    Function SqlAlterTable(reader As DbDataReader) As String
End Interface
