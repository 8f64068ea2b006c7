' Holds environment settings (name, background colour, data source and replacement list) with no
' behaviour of its own, and is marked with a serialization priority.
Imports System.Collections.Generic
Imports Sydadex.Sql

<SerializationPriorityAttribute(SerializationPriorities.Order4)> _
Public Class EntornoBase
	Implements IEnvironment

	Public Property BackgroundColor() As NamedColor Implements IEnvironment.BackgroundColor
	Public Property Datasource() As IDataSource Implements IEnvironment.Datasource
	Public Property Name() As String Implements IEnvironment.Name
	Public Property Replacements() As List(Of IReplacement) Implements IEnvironment.Replacements

End Class
