' A templated list of IGitProject items kept in an ObservableCollection in a dependency property,
' exposed as DataTarget. It offers commands to add, clone, edit and delete items. When the
' template is applied, it passes itself and PART_ListView to SortableListHelper. The add, clone
' and edit commands open PanelGitProjectProperties in the matching mode and change the collection
' only when the panel returns True. DataTarget must be set before any command runs.
Imports System.Collections.ObjectModel
Imports TelvoVio
Imports ValmeZo
Imports DorsaVel.Paneles

Namespace Controls
Public Class ListViewGitProjects
    Inherits Control
    Implements ISortableListControl(Of IGitProject)

    Public Shared ReadOnly GitProjectsProperty As DependencyProperty = DependencyProperty.Register("GitProjects", GetType(ObservableCollection(Of IGitProject)), GetType(ListViewGitProjects))

    Shared Sub New()
        Dim rd As New ResourceDictionary With {.Source = New Uri("pack://application:,,,/DorsaVel;component/Themes/ListViewGitProjectsTemplate.xaml", UriKind.Absolute)}
        TemplateProperty.OverrideMetadata(GetType(ListViewGitProjects), New FrameworkPropertyMetadata(rd(GetType(ListViewGitProjects))))
    End Sub

    ''' <summary>
    ''' The dependency property is registered as "GitProjects", so XAML bindings use that name
    ''' rather than DataTarget.
    ''' </summary>
    Public Property DataTarget As ObservableCollection(Of IGitProject) Implements ISortableListControl(Of IGitProject).DataTarget
        Get
            Return GetValue(GitProjectsProperty)
        End Get
        Set(value As ObservableCollection(Of IGitProject))
            SetValue(GitProjectsProperty, value)
        End Set
    End Property

    Dim _NewGitProjectCommand As New Comando(AddressOf NewGitProject)
    Public ReadOnly Property NewGitProjectCommand As Comando
        Get
            Return _NewGitProjectCommand
        End Get
    End Property

    Dim _CloneGitProjectCommand As New Comando(AddressOf CloneGitProject)
    Public ReadOnly Property CloneGitProjectCommand As Comando
        Get
            Return _CloneGitProjectCommand
        End Get
    End Property

    ''' <summary>
    ''' The delegate passed after the action returns True only for a non-null parameter. Edit and
    ''' Delete therefore need the item to act on as their command parameter.
    ''' </summary>
    Dim _EditGitProjectCommand As New Comando(AddressOf EditGitProject, Function(ds) ds IsNot Nothing)
    Public ReadOnly Property EditGitProjectCommand As Comando
        Get
            Return _EditGitProjectCommand
        End Get
    End Property

    Dim _DeleteGitProjectCommand As New Comando(AddressOf DeleteGitProject, Function(ds) ds IsNot Nothing)
    Public ReadOnly Property DeleteGitProjectCommand As Comando
        Get
            Return _DeleteGitProjectCommand
        End Get
    End Property

    Public Overrides Sub OnApplyTemplate()
        MyBase.OnApplyTemplate()
        Dim _ListView = Me.FindTemplateElement(Of ListView)("PART_ListView")

        ' The helper gets this control, through its ISortableListControl view of DataTarget, and
        ' the templated list view. No reference to the helper is kept here.
        Dim SortableListHelper = New SortableListHelper(Of IGitProject)(Me, _ListView)
    End Sub

    Sub NewGitProject()
        Dim newGitProject As GitProject = New GitProject

        ' In Add mode, Show first asks for a folder. If that is cancelled, it returns False and
        ' nothing is appended.
        If PanelGitProjectProperties.Show(newGitProject, PanelGitProjectPropertiesAction.Add) Then
            DataTarget.Add(newGitProject)
        End If
    End Sub

    Private Sub CloneGitProject()
        Dim newGitProject As GitProject = New GitProject

        If PanelGitProjectProperties.Show(newGitProject, PanelGitProjectPropertiesAction.Clone) Then
            DataTarget.Add(newGitProject)
        End If
    End Sub

    Sub EditGitProject(gp As IGitProject)
        If PanelGitProjectProperties.Show(gp, PanelGitProjectPropertiesAction.Edit) Then
            ' gp must already be in DataTarget, because IndexOf returns -1 otherwise. Removing and
            ' reinserting at the same index raises collection-change notifications, so bound views
            ' show the edited values. For example, an item at index 2 of 5 is removed, leaving 4
            ' items, and is reinserted at index 2, so the order is unchanged.
            Dim pos = DataTarget.IndexOf(gp)
            DataTarget.Remove(gp)
            DataTarget.Insert(pos, gp)
        End If
    End Sub

    Sub DeleteGitProject(gp As IGitProject)
        ' The item is removed at once with no confirmation, and nothing happens if it is absent.
        DataTarget.Remove(gp)
    End Sub

End Class
End Namespace
