' Copies embedded resources out of the assembly that defines T into a folder. The prefix comes
' from the DescriptionAttribute on T, and only entries under that prefix are written. The prefix
' itself is stripped from each target path.
Imports System.IO
Imports System.Reflection
Imports Sydadex.Sql
Imports ValmeZo.Language

Public MustInherit Class DirectoryResource(Of T) : Implements iStatic
    Public Shared ReadOnly Property Assembly As Assembly
        Get
            Return GetType(T).Assembly
        End Get
    End Property
    Public Shared Sub ExtractTo(out As DirectoryInfo)
        Dim pre = GetType(T).GetAttribute(Of DescriptionAttribute).Description
        Dim rb As New ResourceBuilder(Assembly)
        ' The trailing backslash keeps prefix "Web" from also matching entries under "WebOld\".
        Dim entries = rb.Entries.Where(Function(e) e.Path.StartsWith(pre & "\")).ToList
        If entries.Count = 0 Then
            ' An empty match throws instead of leaving the output folder silently unchanged.
            Throw New SydadexException(String.Format(Literals.ResourceDirectoryNotExistsParameterBetweenQuotes, pre))
        End If
        For Each e In entries
            ' For prefix "Web" and entry "Web\css\a.css" this yields "css\a.css", written under
            ' out.
            Dim r = e.Path.Substring(pre.Length + 1)
            Dim f = out.Combine(r)
            rb.CopyTo(f, e)
        Next
    End Sub
End Class
