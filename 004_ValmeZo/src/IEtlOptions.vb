''' <summary>
''' Options of an ETL run, handed to the engine by the program that runs it.
''' </summary>
Public Interface IEtlOptions
End Interface
