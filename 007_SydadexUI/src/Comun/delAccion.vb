' A parameterless Sub delegate type used to reference actions.
Namespace Comun
Friend Delegate Sub AddressOfAccion()
End Namespace
