' Builds a tree node for a database column: the description is its text, the name its TextoDrop
' and the long description its tooltip. It has two icon slots. The first shows a key marker,
' primary key taking precedence over foreign key, and stays Nothing otherwise. The second shows
' the data-type icon, or a generic field icon when the type is empty.
Imports ValmeZo
Imports Sydadex.Sql

Public Class NodeDbFieldBase
    Inherits Nodo
    Protected ReadOnly Field As CampoInfo

    Public Sub New(ByVal field As CampoInfo)
        Me.Field = field
        Me.TextoDrop = field.Name
        Me.Texto = field.Descripcion
        Me.ToolTip = Me.Field.LongDescription

        Dim primaryKeyImage As System.Windows.Media.ImageSource = Nothing
        If field.IsPK Then
            primaryKeyImage = Recursos.BitmapImage("/Resources/img/16x16/icon_databasecolumnpk.png")
        ElseIf field.IsFK Then
            primaryKeyImage = Recursos.BitmapImage("/Resources/img/16x16/key_db.png")
        End If
        Dim iconoTipo As System.Windows.Media.ImageSource = Recursos.BitmapImage("/Resources/img/16x16/db_field.png")
        If field.DataType.NotIsNullOrEmpty Then
            iconoTipo = field.DataType.ToSqlDbDatatype.Icon
        End If
        Me.Icons = {primaryKeyImage, iconoTipo}
    End Sub
End Class
