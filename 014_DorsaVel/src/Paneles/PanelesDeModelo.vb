Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Data
Imports ValmeZo
Imports ValmeZo.Language
Imports TelvoVio

Namespace Paneles
    ''' <summary>
    ''' Panel that edits a model in place: one labelled editor for each public read-write property
    ''' of a simple type (text, number, Boolean, enum).
    ''' </summary>
    Public Class PanelModelo
        Inherits PanelBase

        Public ReadOnly Model As Object

        Public Sub New(titulo As String, model As Object)
            MyBase.New(titulo)
            Me.Model = model
            ' Two columns: labels in an Auto column sized to the longest property name, editors in
            ' the second column, which takes the remaining width.
            Dim grid As New Grid With {.Margin = New Thickness(8)}
            grid.ColumnDefinitions.Add(New ColumnDefinition With {.Width = GridLength.Auto})
            grid.ColumnDefinitions.Add(New ColumnDefinition)
            ' Only readable, writable, non-indexed properties of a simple type get a row, since an
            ' indexed property could not be bound by name alone; rows follow the order
            ' GetProperties returns.
            For Each p In model.GetType.GetProperties.Where(Function(pi) pi.CanRead AndAlso pi.CanWrite AndAlso pi.GetIndexParameters.Length = 0 AndAlso EsSimple(pi.PropertyType))
                ' One Auto-height row per property, so RowDefinitions.Count - 1 is always the
                ' index of the row just added, used for both label and editor.
                grid.RowDefinitions.Add(New RowDefinition With {.Height = GridLength.Auto})
                Dim label As New Label With {.Content = p.Name}
                Dim editor As New Controls.ValueEditor With {.ValueType = p.PropertyType, .Margin = New Thickness(0, 1, 0, 1)}
                ' The path is the property's name with the model as Source, and TwoWay carries the
                ' editor's changes back into the model object itself, not into a copy.
                editor.SetBinding(Controls.ValueEditor.ValueProperty, New Binding(p.Name) With {.Source = model, .Mode = BindingMode.TwoWay})
                Grid.SetRow(label, grid.RowDefinitions.Count - 1)
                Grid.SetRow(editor, grid.RowDefinitions.Count - 1)
                Grid.SetColumn(editor, 1)
                grid.Children.Add(label)
                grid.Children.Add(editor)
            Next
            Content = grid
            ' The height grows 28 per editor row on a base of 60, so a model with 5 simple
            ' properties opens at 450 × 200; the height is fixed below because the row count never
            ' changes.
            StartSize = New Size(450, 60 + 28 * grid.RowDefinitions.Count)
            IsHeightSizable = False
            AcceptIconVisible = False
            CerrarSinPreguntar = True
        End Sub

        Private Shared Function EsSimple(t As Type) As Boolean
            ' Nullable.GetUnderlyingType returns Nothing for non-nullable types, so t stays as it
            ' is; an Integer? is judged as Integer.
            t = If(Nullable.GetUnderlyingType(t), t)
            ' IsPrimitive covers Boolean, Char and the built-in numeric types; Decimal and Date
            ' are not primitive, so they are named here.
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date)
        End Function
    End Class

    ''' <summary>Edits an SMTP account; True when accepted.</summary>
    Public NotInheritable Class PanelSmtpAccount
        Public Shared Function Show(account As SmtpAccount) As Boolean
            ' The account object itself is handed to PanelModelo, and the result of MostrarVentana
            ' is returned as given.
            Return VentanaBase.MostrarVentana(New PanelModelo(Literals.SmtpAccount, account))
        End Function
    End Class

    ''' <summary>Edits a Google calendar's settings; True when accepted.</summary>
    Public NotInheritable Class PanelGoogleCalendar
        Public Shared Function Show(calendar As IGoogleCalendar) As Boolean
            Return VentanaBase.MostrarVentana(New PanelModelo(Literals.GoogleCalendar, calendar))
        End Function
    End Class

    ''' <summary>Asks for the type of a new engine action; Nothing when cancelled.</summary>
    Public NotInheritable Class PanelNewJob
        Public Shared Function SelectJobType() As Type
            ' The choices are the CreatorClasses of EngineAction, and SeleccionarSingle's result
            ' is passed straight back.
            Return PanelSeleccionObjeto.SeleccionarSingle(New PanelSeleccionObjetoOptions(Of Type)(GetType(EngineAction).CreatorClasses()) With {.Title = Literals.SelectTheJob})
        End Function
    End Class

    ''' <summary>
    ''' The network credentials of each host: add, edit (double click) and remove them. Returns the
    ''' new list when accepted, else the one given.
    ''' </summary>
    Public Class PanelManageNetworkCredentials
        Inherits PanelBase

        ''' <summary>
        ''' Holds the SydadexClone of each given credential; Show returns this list only when the
        ''' window is accepted.
        ''' </summary>
        Private ReadOnly Lista As New ObjectModel.ObservableCollection(Of HostNetworkCredentials)
        Private ReadOnly ListBox As New ListBox With {.DisplayMemberPath = NameOf(HostNetworkCredentials.Host)}

        Private Sub New(credentials As IEnumerable(Of HostNetworkCredentials))
            MyBase.New(Literals.NetworkCredentials)
            ' A Nothing credentials argument starts the list empty.
            For Each c In If(credentials, {})
                Lista.Add(c.SydadexClone)
            Next
            ListBox.ItemsSource = Lista
            ' With nothing selected, TryCast yields Nothing, which Editar ignores.
            AddHandler ListBox.MouseDoubleClick, Sub() Editar(TryCast(ListBox.SelectedItem, HostNetworkCredentials))
            Dim botones As New StackPanel With {.Orientation = Orientation.Horizontal}
            botones.Children.Add(New Button With {.Content = Literals.Add, .Command = New Comando(Sub() Agregar()), .Padding = New Thickness(10, 2, 10, 2)})
            ' With nothing selected, Remove gets Nothing and finds no item to take out.
            botones.Children.Add(New Button With {.Content = Literals.Delete, .Command = New Comando(Sub() Lista.Remove(TryCast(ListBox.SelectedItem, HostNetworkCredentials))), .Padding = New Thickness(10, 2, 10, 2)})
            Dim panel As New DockPanel With {.Margin = New Thickness(8)}
            ' The buttons dock at the bottom; the ListBox, added last, fills the rest of the
            ' panel.
            DockPanel.SetDock(botones, Dock.Bottom)
            panel.Children.Add(botones)
            panel.Children.Add(ListBox)
            Content = panel
            StartSize = New Size(400, 300)
            AcceptIconVisible = False
            CerrarSinPreguntar = True
        End Sub

        Private Sub Agregar()
            Dim nuevo As New HostNetworkCredentials
            ' The new credential joins the list only when its own panel is accepted.
            If PanelNetworkCredential.Show(nuevo) Then Lista.Add(nuevo)
        End Sub

        Private Sub Editar(credential As HostNetworkCredentials)
            ' Refresh redraws the items so an edited Host shows in the list.
            If credential IsNot Nothing AndAlso PanelNetworkCredential.Show(credential) Then ListBox.Items.Refresh()
        End Sub

        Public Shared Function Show(credentials As IEnumerable(Of HostNetworkCredentials)) As IEnumerable(Of HostNetworkCredentials)
            Dim panel As New PanelManageNetworkCredentials(credentials)
            ' When not accepted, the credentials passed in are returned unchanged, including
            ' Nothing.
            Return If(VentanaBase.MostrarVentana(panel), panel.Lista.ToList, credentials)
        End Function
    End Class

    ''' <summary>The files of a Git working folder offered for a commit.</summary>
    Public NotInheritable Class PanelGitProjectSynchronization

        ''' <summary>Which copy of a file is meant.</summary>
        Public Enum GitFileSide
            WorkingDirectory
        End Enum

        ''' <summary>One file, and whether it goes into the commit.</summary>
        Public Class GitFileViewModel
            Implements INotifyPropertyChanged

            Public ReadOnly Property File As IO.FileInfo
            Public ReadOnly Property GitDirectory As GitDirectory
            Public ReadOnly Property Side As GitFileSide
            Private _CommitFile As Boolean

            Public Sub New(file As IO.FileInfo, gitDirectory As GitDirectory, commitFile As Boolean, side As GitFileSide)
                Me.File = file
                Me.GitDirectory = gitDirectory
                Me._CommitFile = commitFile
                Me.Side = side
            End Sub

            Public Property CommitFile As Boolean
                Get
                    Return _CommitFile
                End Get
                Set(value As Boolean)
                    _CommitFile = value
                    ' Raising PropertyChanged lets a bound check box follow changes made in code;
                    ' the constructor sets the field directly and raises nothing.
                    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(NameOf(CommitFile)))
                End Set
            End Property

            Public Overrides Function ToString() As String
                Return File.Name
            End Function

            Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        End Class

    End Class
End Namespace

Namespace Reports
    ''' <summary>Edits a cube item (its name and options); True when accepted.</summary>
    Public Class PanelCubeItemProperties
        Inherits Paneles.PanelModelo

        Public Sub New(item As ICubeItem)
            ' The item goes to PanelModelo, which builds one editor for each of its simple
            ' read-write properties.
            MyBase.New(Literals.Properties, item)
        End Sub
    End Class
End Namespace
