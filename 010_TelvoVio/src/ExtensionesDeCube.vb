' Creates the cube's database by running a CreateCubeDataBaseAction through a new EngineContext
' bound to the cube's own connection.
Imports ValmeZo

Module ExtensionesDeCube

    <System.Runtime.CompilerServices.Extension>
    Public Sub LoadDataBase(cube As Cube)

        Dim action As New CreateCubeDataBaseAction(cube)

        Dim engine As New EngineContext With {
            .Connection = cube.Connection
        }
        engine.Execute(action)

    End Sub

End Module
