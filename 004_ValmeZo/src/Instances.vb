Imports System.IO

''' <summary>
''' A running copy of the program and the address of the document it has open.
''' </summary>
Public Class ApplicationInstance
    Public Property ProcessId As Integer
    Public Property Localizator As String

    Private _Location As IReadableFileLocation
    ''' <summary>This copy's document: locked when it is a local file, and listed so that other copies find it.</summary>
    Public Property Location As IReadableFileLocation
        Get
            Return _Location
        End Get
        Set(value As IReadableFileLocation)
            _Location = value
            Localizator = value?.Localizator
            value.LockFileIfIsLocal()
            Instances.Save()
        End Set
    End Property
End Class

''' <summary>
''' The running copies of the program, shared between them through a list in the temp folder: one
''' line a copy, its process id and its document's address. Copies whose process ended are dropped.
''' </summary>
Public NotInheritable Class Instances
    Private Shared ReadOnly ListFile As String = Path.Combine(Path.GetTempPath, "Sydadex.Instances.txt")

    Public Shared ReadOnly Property Current As New ApplicationInstance With {.ProcessId = Process.GetCurrentProcess.Id}

    Public Shared Function Others() As List(Of ApplicationInstance)
        If Not File.Exists(ListFile) Then Return New List(Of ApplicationInstance)
        Return File.ReadAllLines(ListFile).Select(Function(line) line.Split({"|"c}, 2)).
            Where(Function(parts) parts.Length = 2 AndAlso Microsoft.VisualBasic.IsNumeric(parts(0))).
            Select(Function(parts) New ApplicationInstance With {.ProcessId = CInt(parts(0)), .Localizator = parts(1)}).
            Where(Function(i) i.ProcessId <> Current.ProcessId AndAlso IsRunning(i.ProcessId)).ToList
    End Function

    ''' <summary>The other copy that has this document open, or Nothing.</summary>
    Public Shared Function Find(location As ILocation) As ApplicationInstance
        If location Is Nothing Then Return Nothing
        Return Others.FirstOrDefault(Function(i) String.Equals(i.Localizator, location.Localizator, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Lists the other copies alone: this copy leaves the list as it closes.</summary>
    Public Shared Sub SaveOthers()
        Write(Others)
    End Sub

    Friend Shared Sub Save()
        Write(Others.Concat({Current}))
    End Sub

    Private Shared Sub Write(list As IEnumerable(Of ApplicationInstance))
        File.WriteAllLines(ListFile, list.Select(Function(i) $"{i.ProcessId}|{i.Localizator}"))
    End Sub

    Private Shared Function IsRunning(processId As Integer) As Boolean
        Try
            Return Not Process.GetProcessById(processId).HasExited
        Catch ex As ArgumentException
            Return False
        End Try
    End Function
End Class
