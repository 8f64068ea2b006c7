' Tree node types for foreign keys and for accessible server paths. NodeForeignKey shows the key
' name with a key icon and uses its description, computed relative to the given source table, as
' the tooltip. It has one Properties command, also run on double click, which opens that
' description in a text panel. Both path classes apply one visibility rule. A file uses the base
' rule. A directory is always shown unless HideEmptyDirectories is set, in which case it needs at
' least one visible entry, checked recursively.
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Paneles

Public Class NodeForeignKey
    Inherits Nodo
    Private _Description As String
    Protected ReadOnly ForeignKey As Common.ForeignKey
    Private ReadOnly OpenDescriptionCommand As New Comando(Common.Language.Literals.Properties,
                                                           Sub(a)
                                                               ' Description is read when the command runs, so a
                                                               ' value assigned to the property later is what the
                                                               ' panel shows.
                                                               PanelTexto.Show(Common.Language.Literals.ForeignKey, Description)
                                                           End Sub, Nothing)

    Public Property Description As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me._Description = value
        End Set
    End Property

    Public Sub New(ByVal fk As Common.ForeignKey, ByVal tableFrom As String)
        MyBase.New()
        Me.ForeignKey = fk
        Me.Texto = String.Format("{0}", fk.Name)
        Me.Description = fk.Description(tableFrom)
        Me.Icono = Recursos.BitmapImage("/Resources/img/16x16/key_db.png")

        ' A composite key marks its icon with the column count, e.g. 3 for a three-column key; a
        ' single-column key keeps the plain icon.
        If fk.ColumnNames.Count > 1 Then Me.Icono = Me.Icono.AddAnotation(fk.ColumnNames.Count)
        Me.ToolTip = Me.Description

        Me.Comandos = {OpenDescriptionCommand}
        ComandoDobleClick = OpenDescriptionCommand
    End Sub
End Class

Public Class NodeServerAccessiblePaths
    Inherits NodeDirectoryLocation
    Private ReadOnly HideEmptyDirectories As Boolean

    Public Overrides Function ShowPath(ByVal ap As AccessiblePath) As Boolean
        If ap.IsFile Then
            Return MyBase.ShowPath(ap)
        Else
            ' The recursion goes through Me.ShowPath, so nested files and directories follow the
            ' same rule; with the flag set, a directory whose Items is Nothing or empty is hidden.
            Return Not HideEmptyDirectories OrElse (ap.Items.IsNotNullOrEmpty AndAlso ap.Items.Any(Function(subPart) Me.ShowPath(subPart)))
        End If
    End Function
End Class

Friend Class NodeServerAccessiblePath
    Inherits NodeAccessiblePath
    Private ReadOnly HideEmptyDirectories As Boolean

    Public Overrides Function ShowPath(ByVal ap As AccessiblePath) As Boolean
        If ap.IsFile Then
            Return MyBase.ShowPath(ap)
        Else
            Return Not HideEmptyDirectories OrElse (ap.Items.IsNotNullOrEmpty AndAlso ap.Items.Any(Function(subPart) Me.ShowPath(subPart)))
        End If
    End Function
End Class
