Imports System.Collections.ObjectModel

''' <summary>
''' A file the user opened lately.
''' </summary>
Public Class RecentFile
    Implements IRecentFile

    Public Property Location As IReadableFileLocation
    Public Property [Date] As Date Implements IRecentFile.Date
    Public Property Pinned As Boolean Implements IRecentFile.Pinned
End Class

''' <summary>
''' The recent files, newest first as they are added at the top.
''' </summary>
Public Class RecentFileCollection(Of T As RecentFile)
    Inherits ObservableCollection(Of T)
    Implements IRecentFileCollection

    Public ReadOnly Property Pinned As IEnumerable Implements IRecentFileCollection.Pinned
        Get
            Return Me.Where(Function(f) f.Pinned).ToList
        End Get
    End Property

    Public ReadOnly Property Unpinned As IEnumerable Implements IRecentFileCollection.Unpinned
        Get
            Return Me.Where(Function(f) Not f.Pinned).ToList
        End Get
    End Property
End Class

''' <summary>
''' A catalog opened lately, with the language it was read in.
''' </summary>
Public Class RecentCatalog
    Inherits RecentFile
    Implements IRecentCatalog

    Public Property PreferredLanguage As Languages Implements IRecentCatalog.PreferredLanguage
End Class
