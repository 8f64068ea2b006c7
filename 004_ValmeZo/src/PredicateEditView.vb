''' <summary>
''' Lists predicate edit views; Auto is first, so it is the default value 0.
''' </summary>
Public Enum PredicateEditView
    Auto
    SimpleSelection
    MultipleSelection
    AdvancedOperators
    AdvancedFormula
End Enum
