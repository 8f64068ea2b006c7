' Enums for the Git project panel: conflict-resolution side, synchronization validation state, and
' clone/add/edit action.
Namespace Paneles
Public Enum PanelGitProjectSynchronizationReolveConflictModes
    Unspecified
    Ours
    Theirs
End Enum

Public Enum PanelGitProjectSynchronizationStatus
    None
    Validating
    [Error]
    Correct
End Enum

Public Enum PanelGitProjectPropertiesAction
    Clone
    Add
    Edit
End Enum

End Namespace
