' Provides a save pipeline for ISaveable objects. TrySave checks whether saving is possible, runs
' OnBeforeSave, then either delegates to a custom saver or writes FileContent to SaveLocation, and
' reports the outcome as an ExecutionResult. Save wraps TrySave in a timed session entry and turns
' any non-Correct result into an exception. SaveAs sets the location before saving.
' HasBeenModified compares the current content with the text on disk at ActualLocation.
Imports Sydadex.Sql

Public Module ExtensionesDeSaveable

    <System.Runtime.CompilerServices.Extension()>
    Public Function Save(saveable As ISaveable) As Boolean
        ' A session entry named Save is created before the attempt, and its EndTime is set once
        ' TrySave returns.
        Dim item = Sydadex.Sql.SessionInformation.Add("Save")
        Dim result = saveable.TrySave()
        item.EndTime = DateTime.Now
        Select Case result.ResultType
            Case ExecutionResultType.Correct
                Return True
            Case Else
                ' Warning and Error results both become a SydadexException carrying the result
                ' message, so Save returns True or throws.
                Throw New Sql.SydadexException(result.Message)
        End Select

    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function TrySave(saveable As ISaveable) As ExecutionResult
        If saveable.CanSave() Then
            ' OnBeforeSave runs outside the Try, so exceptions it raises propagate instead of
            ' becoming an Error result.
            saveable.OnBeforeSave()
            Try
                If TypeOf saveable Is ICustomSaveable Then
                    CType(saveable, ICustomSaveable).CustomSave()
                Else
                    saveable.SaveLocation.WriteText(saveable.FileContent())
                End If

                Return New ExecutionResult(String.Empty, ExecutionResultType.Correct)
            Catch ex As Exception
                ' The failure message names the file at ActualLocation, or uses an empty name when
                ' there is no location.
                Return New ExecutionResult(String.Format(Language.Literals.CouldNotSaveFileParameterColonParameter, If(saveable.ActualLocation IsNot Nothing, saveable.ActualLocation.FileName, String.Empty), ex.Message), ExecutionResultType.Error)
            End Try
        Else
            ' Having nowhere to save is reported as a Warning, not an Error.
            Return New ExecutionResult(Language.Literals.FileToSaveNotSpecified, ExecutionResultType.Warning)
        End If

    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function SaveAs(saveable As ISaveableAs, location As IFileLocation) As Boolean
        If location IsNot Nothing Then
            ' The new location stays assigned even if the save that follows throws.
            saveable.SaveLocation = location
            If saveable.Save() Then
                ' The registered server for the location is updated only after a successful save.
                location.UpdateAndSaveRegisteredServer()
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function HasBeenModified(saveable As ISaveable) As Boolean
        If saveable.ActualLocation Is Nothing Then
            ' Content that has never been saved counts as modified.
            Return True
        Else
            ' A missing file, or disk text that differs in any way from FileContent, counts as
            ' modified. The comparison is ordinal and case-sensitive.
            Return Not saveable.ActualLocation.Exists OrElse Not saveable.ActualLocation.ReadAllText.Equals(saveable.FileContent)
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ContainsErrorWhichPreventsSave(saveable As ISaveable) As Boolean
        Try
            ' A Nothing content, or any exception while producing it, is treated as an error that
            ' blocks saving.
            Return saveable.FileContent Is Nothing
        Catch
            Return True
        End Try
    End Function



    <System.Runtime.CompilerServices.Extension()>
    Private Function CanSave(saveable As ISaveable) As Boolean
        ' Custom saveables decide for themselves, while all others need a SaveLocation.
        If TypeOf saveable Is ICustomSaveable Then
            Return saveable.Cast(Of ICustomSaveable)().CanSave()
        Else
            Return saveable.SaveLocation IsNot Nothing
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ActualLocation(saveable As ISaveable) As IReadableFileLocation
        ' Objects without a save location are read from their ReadLocation, and all others from
        ' SaveLocation.
        If TypeOf saveable Is ISaveableWithoutSaveLocation Then
            Return saveable.Cast(Of ISaveableWithoutSaveLocation)().ReadLocation
        Else
            Return saveable.SaveLocation
        End If
    End Function

End Module
