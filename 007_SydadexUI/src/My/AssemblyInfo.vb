' The test project reaches the part's Friend presenters and menus (AutoAcciones, UIxxx).
<Assembly: Global.System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
