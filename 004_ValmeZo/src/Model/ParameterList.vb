' Provides a change-notification base class and the Parameter model built on it.
' NotifyPropertyChanged raises PropertyChanged through LogTime.Log. A Nothing or empty property
' name also raises NameChanged and calls an overridable hook that refreshes commands. Parameter
' stores a key, data type, value expression and an optional list-of-values object GUID, which it
' resolves against a catalog supplied by UpdateCatalog. The DataType and LOVObjectGUID setters
' share the _IsChangingLOVObject flag, so that a type derived from the LOV object does not clear
' the GUID it came from.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Namespace Model
Public MustInherit Class NotifyPropertyChanged
    Implements INotifyPropertyChanged

#Region "INotifyPropertyChanged Implementation"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Delegate Sub NameChangedEventHandler()
    Public Event NameChanged As NameChangedEventHandler

    ''' <summary>
    ''' When no name is passed, the compiler supplies the caller's member name. Passing Nothing or
    ''' an empty name explicitly means all properties changed, which also triggers NameChanged and
    ''' the command refresh.
    ''' </summary>
    Public Sub RaisePropertyChanged(<CallerMemberName> Optional propertyName As String = Nothing)
        LogTime.Log($"RaisePropertyChanged ({propertyName})", _
                    (Sub()
                         RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
                         If propertyName.IsNullOrEmpty Then
                             RaiseEvent NameChanged()
                             Me.RaiseCommandsCanExecuteChanged()
                         End If
                     End Sub))

    End Sub

    ''' <summary>
    ''' This hook is empty here; derived classes override it to update command availability after a
    ''' full refresh.
    ''' </summary>
    Protected Overridable Sub RaiseCommandsCanExecuteChanged()

    End Sub

    ''' <summary>
    ''' With an empty name, NameChanged fires twice: once inside RaisePropertyChanged and once here.
    ''' </summary>
    Public Sub RaiseNameChanged(<CallerMemberName> Optional propertyName As String = Nothing)
        Me.RaisePropertyChanged(propertyName)
        RaiseEvent NameChanged()
    End Sub

#End Region
End Class
End Namespace

<SDL("PARAMETER")>
Public Class Parameter
    Inherits Model.NotifyPropertyChanged

    Private _DataType As ParametersDataType
    Public Property DataType As ParametersDataType
        Get
            Return _DataType
        End Get
        Set(value As ParametersDataType)
            _DataType = value
            Me.RaisePropertyChanged()

            ' Setting the type directly drops the LOV link. When the LOVObjectGUID setter is the
            ' one assigning the type, the flag keeps the link.
            If Not Me._IsChangingLOVObject Then
                Me.LOVObjectGUID = Nothing
            End If
        End Set
    End Property

    Private _Value As SydadexExpression
    Public Property Value As SydadexExpression
        Get
            Return _Value
        End Get
        Set(value As SydadexExpression)
            _Value = value
            RaisePropertyChanged()
            RaisePropertyChanged("IsConstant")
        End Set
    End Property

    Private _Key As String
    Public Property Key As String
        Get
            Return _Key
        End Get
        Set(value As String)
            _Key = value
            RaisePropertyChanged()
        End Set
    End Property

    Private _LOVObjectGUID As String
    Public Property LOVObjectGUID As String
        Get
            Return _LOVObjectGUID
        End Get
        Set(value As String)
            ' The flag is raised before the DataType assignment below, so that assignment does not
            ' reset this GUID. If no LOV object resolves, DataType stays as it was.
            Me._IsChangingLOVObject = True
            _LOVObjectGUID = value
            Me.RaisePropertyChanged()
            Me.RaisePropertyChanged("LOVObject")

            Dim o As ICommonBusinessItem = LOVObject
            If o IsNot Nothing Then
                DataType = o.GetDataType.ToParameterDataType()
            End If
            Me._IsChangingLOVObject = False
        End Set
    End Property

    Private _IsChangingLOVObject As Boolean

    ''' <summary>
    ''' The getter always returns Nothing. Setting True switches to Expression, which also clears
    ''' LOVObjectGUID. The value must not be Nothing, because reading .Value on an empty Nullable
    ''' throws.
    ''' </summary>
    Public Property AllowFormula As Boolean?
        Get
            Return Nothing
        End Get
        Set(value As Boolean?)
            If value.Value Then DataType = ParametersDataType.Expression
        End Set
    End Property

    Private _Description As String
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property

    Private _AvailableBusinessItemsGuids As IEnumerable(Of String)
    Public Property AvailableBusinessItemsGuids As IEnumerable(Of String)
        Get
            Return _AvailableBusinessItemsGuids
        End Get
        Set(value As IEnumerable(Of String))
            _AvailableBusinessItemsGuids = value
        End Set
    End Property

    Private _IsAssigned As Boolean

    ''' <summary>
    ''' This catalog is used to resolve LOVObject and to check IsCatalogParameter. UpdateCatalog,
    ''' Clone and CopyValue set it.
    ''' </summary>
    Private Catalogo As ICommonCatalog

    Public ReadOnly Property IsConstant As Boolean
        Get
            Return Value IsNot Nothing AndAlso Value.IsConstant
        End Get
    End Property

    <NoSerialize>
    Public ReadOnly Property IsAssigned As Boolean
        Get
            ' True after CopyValue has run, or when an Expression-typed parameter already holds a
            ' value.
            Return Me._IsAssigned OrElse (DataType = ParametersDataType.Expression AndAlso Value IsNot Nothing)
        End Get
    End Property

    <NoSerialize>
    Public ReadOnly Property IsCatalogParameter As Boolean
        Get
            ' True only when a catalog is set and one of its parameters has a key equivalent to
            ' this one.
            Return Catalogo IsNot Nothing _
                AndAlso Catalogo.Parameters.EmptyIfNull.Any(Function(param As Parameter) _
                                                                param.Key.EsEquivalente(Me.Key))
        End Get
    End Property

    <NoSerialize>
    Public ReadOnly Property LOVObject As ICommonBusinessItem
        Get
            If Catalogo Is Nothing Or LOVObjectGUID.IsNullOrEmpty Then Return Nothing
            Return Catalogo.AllItems.FindItemByIdentifier(LOVObjectGUID)
        End Get
    End Property

    ''' <summary>
    ''' Raises a LOVObject notification, because resolving that object depends on the catalog. It
    ''' then rebinds the value by rebuilding its expression from the GUID-based SQL against the new
    ''' catalog.
    ''' </summary>
    Public Sub UpdateCatalog(cat As ICommonCatalog)
        Me.Catalogo = cat
        If Not Me.LOVObjectGUID.IsNullOrEmpty Then Me.RaisePropertyChanged("LOVObject")
        If Me.Value IsNot Nothing Then
            Me.Value.Catalog = cat
            Me.Value.Value = Me.Value.SydadexSqlWithGuids.ToExpression(cat)
        End If
    End Sub

    Public Function Clone() As Parameter
        Dim result As Parameter = Me.SydadexClone
        ' These two fields are copied explicitly after SydadexClone.
        result.Catalogo = Me.Catalogo
        result._IsAssigned = Me._IsAssigned
        Return result
    End Function

    ''' <summary>
    ''' A Nothing source is ignored. Otherwise this parameter is marked assigned even if the source
    ''' value is Nothing, and it takes on the source's catalog.
    ''' </summary>
    Friend Sub CopyValue(param As Parameter)
        If param IsNot Nothing Then
            Me.Value = param.Value
            Me._IsAssigned = True
            Me.Catalogo = param.Catalogo
        End If
    End Sub

    Public Sub CopyAllFrom(param As Parameter)
        ' The key gets exactly one leading @: a source key of "@@x" gives ParamKey "x" and then
        ' "@x". DataType is set before LOVObjectGUID, so the type setter clears the GUID first,
        ' then the GUID setter restores it and may override the type from the LOV object. The
        ' catalog is not copied.
        Me.Key = $"@{param.ParamKey}"
        Me.DataType = param.DataType
        Me.LOVObjectGUID = param.LOVObjectGUID
        Me.Description = param.Description
        Me.Value = param.Value
        Me.AvailableBusinessItemsGuids = param.AvailableBusinessItemsGuids
    End Sub

    Public ReadOnly Property ParamKey As String
        Get
            ' Removes every leading @, so "@@id" becomes "id". A Nothing key stays Nothing.
            Return Me.Key?.TrimStart("@"c)
        End Get
    End Property

    Public Function IsRecursive() As Boolean
        If Me.Value?.Value IsNot Nothing _
               AndAlso TypeOf Me.Value.Value Is IExpression _
               AndAlso DirectCast(Me.Value.Value, IExpression).SqlVariables.Contains($"@{Me.ParamKey}") Then
            Return True
        ElseIf Me.Value?.Value IsNot Nothing _
               AndAlso TypeOf Me.Value.Value Is ICommonBusinessItem _
               AndAlso DirectCast(Me.Value.Value, ICommonBusinessItem).Definition.SqlVariables.Contains($"@{Me.ParamKey}") Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
