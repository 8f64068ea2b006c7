' Two view contracts: a control that updates a RegisteredServer through a Comando, and a model
' that loads and saves.
Imports ValmeZo

Public Interface IUpdateRegisteredServerControl
    Property Server As RegisteredServer
    ReadOnly Property UpdateCommand As Comando
End Interface

Public Interface IViewModel
    Sub LoadModel()
    Sub SaveModel()
End Interface
