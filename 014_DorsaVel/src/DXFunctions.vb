Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Windows.Data
Imports System.Windows.Media.Imaging
Imports DevExpress.Xpf.Bars

''' <summary>
''' Menu items and images of the DevExpress bars made from the program's commands.
''' </summary>
Public Module DXFunctions

    Private UniqueNameCounter As Integer

    ''' <summary>Gives the item a valid, unique name made from its caption.</summary>
    Public Sub AssignUniqueName(item As BarItem, name As Object)
        UniqueNameCounter += 1
        item.Name = "bi" & Regex.Replace(If(name?.ToString, ""), "[^A-Za-z0-9_]", "") & UniqueNameCounter
    End Sub

    ''' <summary>One of DevExpress's stock images (DevExpress.Images), or Nothing where it is not installed.</summary>
    Public Function CargarImagenDevExpress(folder As String, file As String) As ImageSource
        Try
            Return New BitmapImage(New Uri($"pack://application:,,,/DevExpress.Images.v16.2;component/Images/{folder}/{file}", UriKind.Absolute))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Menu item of a command: a sub-menu when it has sub-commands, a check item when it can be
    ''' checked, else a button. With hideWhenDisabled (or the command's BindVisibility) the item is
    ''' hidden while the command can't run.
    ''' </summary>
    <Extension>
    Public Function CrearBarItem(comando As Comando, Optional hideWhenDisabled As Boolean = False) As BarItem
        Dim item As BarItem
        If comando.SubComandos IsNot Nothing AndAlso comando.SubComandos.Any Then
            Dim subItem As New BarSubItem
            For Each i In CreateBarItems(comando.SubComandos, hideWhenDisabled)
                subItem.Items.Add(i)
            Next
            item = subItem
        ElseIf comando.IsCheckable Then
            Dim check As New BarCheckItem
            check.SetBinding(BarCheckItem.IsCheckedProperty, New Binding(NameOf(Comando.IsChecked)) With {.Source = comando, .Mode = BindingMode.OneWay})
            item = check
        Else
            item = New BarButtonItem
        End If
        item.Content = comando.Name
        item.Command = comando
        item.Glyph = comando.Icono
        If comando.DataContext IsNot Nothing Then item.CommandParameter = comando.DataContext
        AssignUniqueName(item, comando.Name)
        If hideWhenDisabled OrElse comando.BindVisibility Then
            comando.CanExecute(item.CommandParameter)
            item.SetBinding(BarItem.IsVisibleProperty, New Binding(NameOf(Comando.IsEnabled)) With {.Source = comando, .Mode = BindingMode.OneWay})
        End If
        Return item
    End Function

    ''' <summary>The items of the commands; Nothing in the list makes a separator.</summary>
    <Extension>
    Public Function CreateBarItems(comandos As IEnumerable(Of Comando), Optional hideWhenDisabled As Boolean = False) As IEnumerable(Of BarItem)
        Return comandos.Select(Function(c) If(c Is Nothing, New BarItemSeparator, c.CrearBarItem(hideWhenDisabled))).ToList
    End Function

    <Extension>
    Public Function CrearPopUpMenu(items As IEnumerable(Of BarItem)) As PopupMenu
        Dim menu As New PopupMenu
        For Each item In items
            menu.Items.Add(item)
        Next
        Return menu
    End Function

End Module
