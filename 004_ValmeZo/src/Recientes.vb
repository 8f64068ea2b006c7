' Declares the Windows shell call SHAddToRecentDocs, which adds an item to the user's recent
' documents; the flags say whether the argument is a PIDL or a path.
Imports System.Runtime.InteropServices

Public Module Recientes

    <Flags>
    Public Enum ShellAddToRecentDocsFlags
        Pidl = &H1

        Path = &H2
    End Enum

    ''' <summary>
    ''' LPStr marshals the path as ANSI, and with best-fit mapping off an unmappable character
    ''' throws instead of being replaced.
    ''' </summary>
    <DllImport("Shell32.dll", EntryPoint:="SHAddToRecentDocs", BestFitMapping:=False, ThrowOnUnmappableChar:=True)>
    Public Sub SHAddToRecentDocs(flags As ShellAddToRecentDocsFlags, <MarshalAs(UnmanagedType.LPStr)> file As String)
    End Sub

End Module
