' Base class for per-user settings holding a recent-files list that saves itself to a settings
' file. Read loads or creates an instance and then subscribes it, so every change to RecentFiles
' triggers Save.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public MustInherit Class UserProperties(Of T As RecentFile)
        Implements IUserProperties(Of T)
        Public FileInfo As IO.FileInfo

        Protected MustOverride ReadOnly Property FicheroSettings As IO.FileInfo
        Private _ArchivosRecientes As RecentFileCollection(Of T)

        Public Property RecentFiles() As RecentFileCollection(Of T) Implements IUserProperties(Of T).RecentFiles
            Get
                Return Me._ArchivosRecientes
            End Get
            Set(ByVal value As RecentFileCollection(Of T))
                Me._ArchivosRecientes = value
            End Set
        End Property

        Sub New()
            Me.RecentFiles = New RecentFileCollection(Of T)
            ' Calls an overridable property from the base constructor, so the derived override
            ' runs before the derived constructor body.
            Me.FileInfo = Me.FicheroSettings
        End Sub

        Protected Overridable Sub SubscribeCollectionsChanged()
            ' The handler is bound to the collection present now; a collection assigned to
            ' RecentFiles later is not watched.
            AddHandler Me.RecentFiles.CollectionChanged, Sub() Me.Save()
        End Sub

        Public Sub Save()
            ' Writes the serialized form of the whole object to FileInfo through TryWriteText.
            Me.FileInfo.TryWriteText(Me.SydadexSerialize)
        End Sub

        ''' <summary>
        ''' Deserializes fi when the file exists. If nothing results, it creates a default
        ''' TProperties pointed at fi. Either way, it subscribes before returning.
        ''' </summary>
        Protected Shared Function Read(Of TProperties As UserProperties(Of T))(ByVal fi As IO.FileInfo) As TProperties
            Read = Nothing
            If fi.ExistsNow Then
                Read = fi.TrySydadexDeserialize(Of TProperties)
            End If
            If Read Is Nothing Then
                Read = CType(ExtensionesDeType.Create(GetType(TProperties), Nothing), TProperties)
                Read.FileInfo = fi
            End If

            Read.SubscribeCollectionsChanged()
            Return Read
        End Function

    End Class
