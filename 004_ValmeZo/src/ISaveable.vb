''' <summary>
''' Lets an object be saved to a file: FileContent supplies the text and SaveLocation the target,
''' with hooks before and after saving; the two derived interfaces add either a settable location
''' with name, extension and change event, or a read location.
''' </summary>
Public Interface ISaveable
    ReadOnly Property SaveLocation As IFileLocation

    Function FileContent() As String
    Sub OnBeforeSave()
    Sub OnAfterSave()
End Interface

Public Interface ISaveableAs
    Inherits ISaveable

    ReadOnly Property DefaultFileName As String
    ReadOnly Property FileExtension As FileExtensions
    ''' <summary>
    ''' Shadows hides the read-only base property, so a caller typed as ISaveable still sees only
    ''' the getter.
    ''' </summary>
    Shadows Property SaveLocation As IFileLocation
    Event LocationChanged As EventHandler
End Interface

Public Interface ISaveableWithoutSaveLocation
    Inherits ISaveable

    ReadOnly Property ReadLocation As IReadableFileLocation
End Interface
