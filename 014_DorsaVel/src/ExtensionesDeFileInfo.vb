' Adds file helpers: deleting with error reporting, moving a file to a given or dialog-chosen
' path, building icons and bitmaps from files, and copying path parts to the clipboard. Icons are
' cached per extension in one shared dictionary, so every file with the same extension reuses the
' first icon extracted. When the file is missing, an empty temp file with the same extension is
' created so that the associated icon can still be extracted.
#Region " Imports "

Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.CompilerServices
Imports System.Windows.Interop
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports Sydadex.Sql

Imports ValmeZo

#End Region

Public Module ExtensionesDeFileInfo


    ''' <summary>
    ''' Keyed by extension including the dot, e.g. ".pdf"; only ToImageSource fills it.
    ''' </summary>
    Private ReadOnly ExtensionsIcons As New StringDictionary(Of ImageSource)
    <Extension>
    Public Sub TryDelete(file As FileInfo)
        Try
            file.Delete()
        Catch ex As Exception
            UserInteraction.BoxError(ex)
        End Try
    End Sub

    <Extension>
    Public Function Renombrar(origen As FileInfo, newPath As String) As FileInfo
        Dim fi As FileInfo

        File.Move(origen.FullName, newPath)
        ' Refresh makes the original FileInfo report that it no longer exists; the returned
        ' FileInfo points to the new path.
        origen.Refresh()
        fi = New FileInfo(newPath)

        Return fi
    End Function

    <Extension>
    Public Sub Renombrar(origen As FileInfo, newFile As FileInfo)
        origen.Renombrar(newFile.FullName)
        newFile.Refresh()
    End Sub

    <Extension>
    Public Function Renombrar(origen As FileInfo) As FileInfo
        If File.Exists(origen.FullName) Then
            Dim sfd = SaveFileDialog.CreateNew(New SaveFileDialogOptions With {.DefaultFileName = origen.Name, .InitialDirectory = origen.Directory})
            If sfd.ShowDialog Then
                ' The comparison ignores case, so picking the same path in different casing counts
                ' as no rename and returns Nothing.
                If sfd.FileName.ToUpperInvariant <> origen.FullName.ToUpperInvariant Then
                    Try
                        Return origen.Renombrar(sfd.FileName)
                    Catch ex As Exception
                        UserInteraction.Box(ex)
                    End Try
                End If
            End If
        End If
        Return Nothing
    End Function

    <Extension>
    Public Function ToImageSource(fileinfo As FileInfo) As ImageSource
        If ExtensionsIcons.ContainsKey(fileinfo.Extension) Then
            Return ExtensionsIcons(fileinfo.Extension)
        ElseIf fileinfo.ExistsNow Then
            Try
                Dim icon = System.Drawing.Icon.ExtractAssociatedIcon(fileinfo.FullName)
                Dim bmpSrc As BitmapSource =
                    Interop.Imaging.CreateBitmapSourceFromHBitmap(icon.ToBitmap().GetHbitmap(), IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromEmptyOptions())
                ExtensionsIcons.Add(fileinfo.Extension, bmpSrc)
                Return bmpSrc
            Catch ex As Exception
                ex.ExcepcionSilenciosa()
                Return Nothing
            End Try
        Else
            ' The temp file goes back through ToImageSource, which now finds it existing and
            ' caches the icon under this extension before the file is deleted.
            Dim temp = TempDirectory.GetTempFile(fileinfo.Extension)
            temp.CreateIfNotExists()
            Dim img = temp.ToImageSource()
            temp.Delete()
            Return img
        End If
    End Function

    <Extension>
    Public Function ToBitmapImage(File As FileInfo) As BitmapImage
        Dim bmp As New BitmapImage
        bmp.BeginInit()
        bmp.StreamSource = New FileStream(File.ToString, FileMode.Open, FileAccess.Read)
        bmp.EndInit()
        ' Freezing lets the image be used from threads other than the one that created it.
        bmp.Freeze()
        Return bmp
    End Function

    <Extension>
    Public Sub CopyFullPath(file As FileInfo)
        Wpf.SystemClipboard.Copy(file.FullName)
    End Sub

    <Extension>
    Public Sub CopyFileName(file As FileInfo)
        Wpf.SystemClipboard.Copy(file.Name)
    End Sub

    <Extension>
    Public Sub CopyDirectoryPath(file As FileInfo)
        Wpf.SystemClipboard.Copy(file.Directory.FullName)
    End Sub

End Module
