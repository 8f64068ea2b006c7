' Lists transformation kinds, visible only within this assembly, with None as value 0.
Imports Sydadex.Sql

Friend Enum TransformationTypes
    None
    Replace
    ReplaceChildren
    AddAfter
    AddBefore
    Add
    AddIntermediate
    AddParent
    Remove
    AddClass
    MoveUp

End Enum
