Imports ValmeZo

Module ExtensionesDeCube


    ''' <summary>
    ''' Creates the cube's database by running a CreateCubeDataBaseAction through a new
    ''' EngineContext that uses the cube's own connection.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Sub LoadDataBase(cube As Cube)
        Dim action As New CreateCubeDataBaseAction(cube)
        Dim enigne As New EngineContext
        enigne.Connection = cube.Connection
        enigne.Execute(action)
    End Sub

End Module
