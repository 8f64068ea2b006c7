''' <summary>
''' Representa entidades que cumplen la siguiente condición:
''' <code>
''' A guarda B y lo tiene en su estado actualizado por lo que ya no se considera cambiado (listo para grabar)
''' </code>
''' A su vez a está cambiado, pero b no.
''' </summary>
Public Interface ICustomSaveable
    Inherits ISaveable
    Function CanSave() As Boolean
    ''' <summary>
    ''' Overloads lets this CustomSave coexist with any same-named member inherited from ISaveable.
    ''' </summary>
    Overloads Sub CustomSave()
End Interface
