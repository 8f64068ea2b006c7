Imports System.Reflection
Imports ValmeZo

''' <summary>What a file dialog shows: title, file types, starting folder and file name, owner.</summary>
Public Class FileDialogOptions
    Public Property Title As String
    Public Property Extensions As IEnumerable(Of FileExtensions)
    Public Property InitialDirectory As DirectoryInfo
    Public Property DefaultFileName As String
    ''' <summary>
    ''' When Nothing, the dialog is shown without an owner window.
    ''' </summary>
    Public Property CallingWindow As Window

    ''' <summary>Filter of the dialog, from each extension's ExtensionDescription.</summary>
    Friend Function Filter() As String
        ' With no extensions the filter is Nothing, and Apply still assigns it.
        If Extensions Is Nothing Then Return Nothing
        ' Each extension's enum field supplies one filter entry through its ExtensionDescription
        ' attribute; members without the attribute are left out. The entries are joined with "|",
        ' the separator WPF filters use between pairs: "A|*.a" and "B|*.b" give "A|*.a|B|*.b".
        Return String.Join("|", Extensions.Select(Function(ext) GetType(FileExtensions).GetField(ext.ToString).GetCustomAttribute(Of ExtensionDescriptionAttribute)()?.ToFilter).Where(Function(f) f IsNot Nothing))
    End Function

    Friend Sub Apply(dialog As Microsoft.Win32.FileDialog)
        If Title IsNot Nothing Then dialog.Title = Title
        ' Assigned unconditionally, unlike the other options, which are applied only when set.
        dialog.Filter = Filter()
        If InitialDirectory IsNot Nothing Then dialog.InitialDirectory = InitialDirectory.FullName
        If DefaultFileName IsNot Nothing Then dialog.FileName = DefaultFileName
    End Sub

    Friend Function Show(dialog As Microsoft.Win32.FileDialog) As Boolean
        ' The overload taking a window makes the dialog modal to it. Comparing with True turns the
        ' nullable result into True only when the user accepts.
        Return If(CallingWindow Is Nothing, dialog.ShowDialog(), dialog.ShowDialog(CallingWindow)) = True
    End Function
End Class

Public Class OpenFileDialogOptions
    Inherits FileDialogOptions
    Public Property IsMultiselect As Boolean
End Class

Public Class SaveFileDialogOptions
    Inherits FileDialogOptions
End Class

Public Class SelectFolderDialogOptions
    Inherits FileDialogOptions
End Class

''' <summary>Asks for an existing file; Nothing when cancelled.</summary>
Public NotInheritable Class OpenFileDialog
    Public Shared Function SelectFile(options As OpenFileDialogOptions) As FileInfo
        ' With several files chosen, FileName holds only one of them, and that single file is
        ' returned.
        Dim dialog As New Microsoft.Win32.OpenFileDialog With {.Multiselect = options.IsMultiselect}
        options.Apply(dialog)
        Return If(options.Show(dialog), New FileInfo(dialog.FileName), Nothing)
    End Function
End Class

''' <summary>Asks for the file to write; Nothing when cancelled.</summary>
Public NotInheritable Class SaveFileDialog
    ''' <summary>
    ''' Returns the dialog configured but not shown, for callers that show it themselves.
    ''' </summary>
    Public Shared Function CreateNew(options As SaveFileDialogOptions) As Microsoft.Win32.SaveFileDialog
        Dim dialog As New Microsoft.Win32.SaveFileDialog
        options.Apply(dialog)
        Return dialog
    End Function

    Public Shared Function SelectFile(options As SaveFileDialogOptions) As FileInfo
        Dim dialog = CreateNew(options)
        Return If(options.Show(dialog), New FileInfo(dialog.FileName), Nothing)
    End Function
End Class

''' <summary>Asks for a folder; Nothing when cancelled.</summary>
Public NotInheritable Class SelectFolderDialog
    Public Shared Function SelectFolder(options As SelectFolderDialogOptions) As DirectoryInfo
        ' Only Title and InitialDirectory of the options are used here. The Windows Forms dialog
        ' is shown without an owner and is disposed by Using.
        Using dialog As New System.Windows.Forms.FolderBrowserDialog With {.Description = options.Title}
            If options.InitialDirectory IsNot Nothing Then dialog.SelectedPath = options.InitialDirectory.FullName
            Return If(dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK, New DirectoryInfo(dialog.SelectedPath), Nothing)
        End Using
    End Function
End Class
