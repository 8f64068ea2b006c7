''' <summary>
''' Squirrel Windows - Auto-Updates Updating Service
''' </summary>
Public Interface ISquirrelWindows
  ''' <summary>
  ''' Asynchronously checks github for any updates, downloads locally, and applies to the bin directory
  ''' </summary>
  Function UpdateAppAsync() As Threading.Tasks.Task
  ''' <summary>
  ''' Synchronously checks github for any updates, downloads locally, and applies to the bin directory
  ''' </summary>
  Sub UpdateApp()
  ''' <summary>
  ''' Gets the current app version from the Version.xml file (or AssemblyFileVersion if Version.xml isn't found) and the Current app Version from the Current directory
  ''' </summary>
  ReadOnly Property CurrentlyInstalledVersion As Version
  ''' <summary>
  ''' Gets the new version number of the GitHub updates
  ''' </summary>
  Property UpdateVersion As Version
End Interface
