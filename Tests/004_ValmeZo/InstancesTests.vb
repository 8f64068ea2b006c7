Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class InstancesTests

    <Fact>
    Public Sub Others_ReadsAnotherRunningCopyFromTheList()
        ' The shared list file in the temp folder; its previous bytes are kept so the Finally
        ' block can put it back or delete it.
        Dim listFile = Path.Combine(Path.GetTempPath, "Sydadex.Instances.txt")
        Dim kept = If(File.Exists(listFile), File.ReadAllBytes(listFile), Nothing)
        ' The Id of a running process other than this one, so the entry written below is not this
        ' run's own. First throws if there is none.
        Dim otherProcess = Process.GetProcesses().First(Function(p) p.Id <> Process.GetCurrentProcess.Id).Id
        Try
            ' Each line is a process Id and a localizator separated by "|".
            File.WriteAllLines(listFile, {$"{otherProcess}|/tmp/ventas.bi"})
            Dim other = Instances.Others.Single
            Assert.Equal(otherProcess, other.ProcessId)
            Assert.Equal("/tmp/ventas.bi", other.Localizator)
        Finally
            If kept Is Nothing Then File.Delete(listFile) Else File.WriteAllBytes(listFile, kept)
        End Try
    End Sub
End Class
