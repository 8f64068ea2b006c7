''' <summary>
''' Each execution state carries icons from Images16 and Images24. Waiting names only an Images24
''' icon.
''' </summary>
Public Enum ExecutionStatus
    <Image(Images24.Clock)>
    Waiting

    <Image(Images16.Loading, Images24.Loading)>
    Executing

    <Image(Images16.Check, Images24.Check)>
    Correct

    <Image(Images16.RedLoading, Images24.RedLoading)>
    Cancelling

    <Image(Images16.Delete, Images24.Delete)>
    [Error]
End Enum
