' Wraps a local Git working directory and drives LibGit2Sharp to stage, commit, pull, push, tag
' and compare the local branch with the remote branch it tracks. Most members share one lazily
' opened Repository that is held until Dispose, while StageFile opens its own short-lived one. The
' remote comparisons all pivot on the merge base of the head tip and the tracked-branch tip:
' commits beyond it on the remote side are "since last merge", and commits beyond it on the local
' side are "not pushed".
Imports System.Runtime.CompilerServices
Imports System.IO
Imports LibGit2Sharp
Imports ValmeZo
Imports Sydadex.Sql

Public Class GitDirectory
    Implements IDisposable

    Public Property Directory As DirectoryInfo
    Const DefaultRemoteName As String = "origin"
    ''' <summary>
    ''' Captured once in the constructor and used to open every Repository, so later changes to
    ''' Directory do not switch repositories.
    ''' </summary>
    Private ReadOnly FullName As String


    Public Sub New(dir As DirectoryInfo)
        Me.Directory = dir
        ' Directory is assigned before the check, but a directory that IsGitDirectory rejects
        ' still aborts construction.
        If Not dir.IsGitDirectory Then Throw New SydadexException(String.Format(Language.Literals.NotAGitRepositoryColonParameter, dir.FullName))
        FullName = Me.Directory.FullName
    End Sub


    Public Shared Widening Operator CType(dir As DirectoryInfo) As GitDirectory
        Return New GitDirectory(dir)
    End Operator


    Public Sub StageFile(fi As FileInfo)
        Dim options As StageOptions = New StageOptions()
        Using rep = New Repository(FullName)
            Commands.Stage(rep, fi.FullName, options)
        End Using
    End Sub

    Public Function GitSignature() As Signature
        ' Author and committer are both the machine name, and each call stamps the current time.
        Return New Signature(My.Computer.Name, "info@vendor.example", DateTimeOffset.Now)
    End Function

    Public Sub Commit(msg As String)
        If HasFilesInStage() Then
            Me.Repository.Commit(msg, GitSignature(), GitSignature())
        Else
            Throw New SydadexException(Language.Literals.ThereAreNoFilesInStage)
        End If
    End Sub

    Public Sub Commit(msg As String, filesToCommit As IEnumerable(Of FileInfo))
        filesToCommit.ForEach(
            Sub([file])
                StageFile([file])
            End Sub)
        ' If staging produced no index change, nothing is committed and no error is raised.
        CommitIfStageNotEmpty(msg)
    End Sub

    Public Sub CommitIfStageNotEmpty(msg As String)
        If HasFilesInStage() Then
            Me.Repository.Commit(msg, Me.GitSignature(), Me.GitSignature())
        End If
    End Sub

    Public Sub PullCommitAndPushFiles(files As IEnumerable(Of FileInfo), msg As String, credentials As GitHubToken)
        Dim remoteName As String = DefaultRemoteName
        ' Pulling first brings the head up to date, so the new commit and the push build on the
        ' merged remote history.
        Pull(credentials)

        For Each item As FileInfo In files
            StageFile(item)
        Next

        CommitIfStageNotEmpty(msg)
        Push(remoteName, credentials)
    End Sub

    Public Sub PullCommitAndPushFile([file] As FileInfo, msg As String, credentials As GitHubToken)
        PullCommitAndPushFiles({[file]}, msg, credentials)
    End Sub

    ''' <summary>
    ''' Both pull option builders set FailOnConflict; every caller ignores the returned MergeResult.
    ''' </summary>
    Private Function GetPull(pullOptions As PullOptions) As MergeResult
        Return Commands.Pull(Me.Repository, GitSignature(), pullOptions)
    End Function

    Public Sub Pull(credentials As GitHubToken)
        GetPull(credentials.PullOptions())
    End Sub

    Public Sub Push(credentials As GitHubToken)
        Push(DefaultRemoteName, credentials)
    End Sub

    Public Sub Push(remoteName As String, credentials As GitHubToken)
        Dim changes As Signature = Me.GitSignature()
        Dim remote As Remote = Me.Repository.Network.Remotes(remoteName)
        If remote Is Nothing Then Throw New SydadexException(String.Format(Language.Literals.BranchNotFoundColonParameter, remoteName))
        ' A single-name refspec pushes local refs/heads/master to the same name on the remote,
        ' whichever branch is checked out.
        Dim pushRefSpec As String = "refs/heads/master"
        Me.Repository.Network.Push(remote, pushRefSpec, credentials.PushOptions())
    End Sub

    Public Sub ApplyAndPushGitTag(tagName As String, credentials As GitHubToken)
        Dim tag As Tag = Me.ApplyGitTag(tagName)
        Me.PushTag(tag, credentials)
    End Sub

    Public Function ApplyGitTag(tagName As String) As Tag
        Return Repository.ApplyTag(tagName)
    End Function


    Public Sub PushTag(tag As Tag, credentials As GitHubToken)
        Dim remote As Remote = Me.Repository.Network.Remotes(DefaultRemoteName)
        Me.Repository.Network.Push(remote, tag.CanonicalName, credentials.PushOptions())
    End Sub


    Public Sub ResetHard(credentials As GitHubToken)
        Dim repo As Repository = Me.Repository
        Dim remote_name As String = RemoteName()
        ' RemoteName is Nothing when the head tracks no branch; VB string comparison treats
        ' Nothing as empty, so that case also throws.
        If remote_name <> DefaultRemoteName Then Throw New SydadexException(Language.Literals.UnexpectedSituation)
        Commands.Fetch(repo, remote_name, repo.Network.Remotes(remote_name).FetchRefSpecs.Select(Function(r) r.Specification), credentials.FetchOptions(), Nothing)
        ' The first commit enumerated is the tracked branch's tip after the fetch; the hard reset
        ' discards index and working-tree changes.
        Dim commitToReset As Commit = repo.Head.TrackedBranch.Commits.First
        repo.Reset(ResetMode.Hard, commitToReset)
    End Sub


    Public Function RemoteName() As String
        Return TrackedBranch()?.RemoteName
    End Function

    Public Function HasOriginDefined() As Boolean
        Return RemoteName() = DefaultRemoteName
    End Function

    Public ReadOnly Property Name As String
        Get
            Return Directory.Name
        End Get
    End Property

    Private _Repository As Repository
    Public ReadOnly Property Repository As Repository
        Get
            ' Opened on first access and then reused; Dispose clears it.
            If Me._Repository Is Nothing Then Me._Repository = New Repository(FullName)
            Return Me._Repository
        End Get
    End Property

    Public ReadOnly Property IsMergeIncomplet As Boolean
        Get
            Return Repository.Info.CurrentOperation = CurrentOperation.Merge
        End Get
    End Property

    Public Function Commits() As IQueryableCommitLog
        Return Repository.Commits
    End Function


    Public Function OriginPath() As String
        Return If(RemoteName() Is Nothing, Nothing, Repository.Network.Remotes(RemoteName())?.Url)
    End Function

    Public Function TrackedBranch() As Branch
        Return Repository.Head?.TrackedBranch
    End Function

    Public Function IsOnHEAD() As Boolean
        Return Repository.Head IsNot Nothing AndAlso Not Repository.Info.IsHeadDetached
    End Function

    Public Function HasFilesInStage() As Boolean
        Return FilesInStage() > 0
    End Function

    Public Function FilesInStage() As Integer
        Dim rep As Repository = Me.Repository
        Dim state = rep.RetrieveStatus
        ' Counts modified, added and removed index entries only; untracked files do not count as
        ' staged.
        Return state.Staged.Count + state.Added.Count + state.Removed.Count
    End Function

    Public Function HasConflicts(credentials As GitHubToken) As Boolean
        Return ConflictsUncommited(credentials).FirstOrDefault IsNot Nothing
    End Function


    Public Iterator Function ConflictsUncommited(credentials As GitHubToken) As IEnumerable(Of FileInfo)
        Dim rep As Repository = Me.Repository
        ' Fetching first makes the tracked branch reflect the remote; because this is an iterator,
        ' the fetch runs only when enumeration starts.
        Me.Fetch(credentials)
        ' This corresponds to $ git merge-base origin/master HEAD
        For Each fileStatus In rep.RetrieveStatus()
            Dim commit = Me.CommonAncestorCommitWithOrigin()
            ' Walks commits reachable from the remote tip but not from the merge base, diffing
            ' each against the merge-base tree.
            Dim commitFilter = New CommitFilter With {.ExcludeReachableFrom = commit, .IncludeReachableFrom = Me.LastOriginCommit()}
            Dim conflicts As Boolean = False
            For Each repositoryCommit As Commit In rep.Commits.QueryBy(commitFilter)
                For Each c As PatchEntryChanges In rep.Diff.Compare(Of Patch)(commit.Tree, repositoryCommit.Tree)
                    conflicts = c.Path.EsEquivalente(fileStatus.FilePath)
                    If conflicts Then Exit For
                Next
                If conflicts Then Exit For
            Next
            ' A working-tree entry is reported only if a remote-side commit also changed that
            ' path, e.g. a local edit to a.txt plus a remote change to a.txt yields a.txt.
            If conflicts Then Yield fileStatus.FilePath.ToFileInfo(Me.Directory)
        Next
    End Function


    Public Function FileExistsInOrigin([file] As FileInfo) As Boolean
        For Each c As Commit In CommitsSinceLastMerge()
            ' Diffs each commit against its first parent to see what that commit itself did to the
            ' file.
            For Each changes As PatchEntryChanges In Repository.Diff.Compare(Of Patch)(c.Parents.FirstOrDefault?.Tree, c.Tree)
                If changes.Path.ToFileInfo(Directory).EsIgualA([file]) Then
                    ' The first commit in the walk that touches the file decides: Deleted gives
                    ' False, any other change gives True.
                    Return changes.Status <> ChangeKind.Deleted
                End If
            Next
        Next
        Return True
    End Function

    Public Function PendingLocalFiles() As IEnumerable(Of FileInfo)
        Dim state = Repository.RetrieveStatus
        Return state.Select(Function(st) st.FilePath.ToFileInfo(Directory))
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object holding FindMergeBase's Commit (Nothing
    ''' when there is no common ancestor); callers use it late-bound.
    ''' </summary>
    Public Function CommonAncestorCommitWithOrigin()
        Dim rep = Repository
        Return rep.ObjectDatabase.FindMergeBase(LastOriginCommit, LastLocalCommit)
    End Function

    Public Sub Fetch(credentials As GitHubToken)
        Dim rep = Repository
        Commands.Fetch(rep, RemoteName, rep.Network.Remotes(RemoteName).FetchRefSpecs.Select(Function(r) r.Specification), credentials.FetchOptions, Nothing)
    End Sub

    Private Function LastLocalCommit() As Commit
        Dim rep = Repository
        Return rep.Head.Commits.FirstOrDefault
    End Function

    Public Function LastOriginCommit() As Commit
        Dim originCommit As Commit
        Dim trackedBranch = Me.TrackedBranch()
        originCommit = trackedBranch.Commits.FirstOrDefault
        Return originCommit
    End Function


    Public Sub Synchronize(filesToCommit As IEnumerable(Of FileInfo), filesToUseMineInMerge As IEnumerable(Of IO.FileInfo), filesToUseTheirsInMerge As IEnumerable(Of IO.FileInfo), credentials As GitHubToken)
        For Each item In filesToCommit
            Me.StageFile(item)
        Next

        Me.CommitIfStageNotEmpty(Language.Literals.Synchronization)
        Me.GetPull(credentials.PullOptionsWithoutCommitOnSuccess) ' Si hay conflictos retorna el pull inmediatamente.
        For Each filesMine In filesToUseMineInMerge.EmptyIfNull
            ' A forced checkout from the local branch puts our version of each listed file into
            ' the index and the working tree; the next loop does the same from the tracked branch.
            Repository.CheckoutPaths(Repository.Head.FriendlyName, {filesMine.FullName}, New CheckoutOptions With {.CheckoutModifiers = CheckoutModifiers.Force})
        Next
        For Each filesTheirs In filesToUseTheirsInMerge.EmptyIfNull
            Repository.CheckoutPaths(TrackedBranch.FriendlyName, {filesTheirs.FullName}, New CheckoutOptions With {.CheckoutModifiers = CheckoutModifiers.Force})
        Next
        ' The merge is committed only while it is still in progress, reusing the message Git
        ' prepared.
        If Repository.Info.CurrentOperation = CurrentOperation.Merge Then Repository.Commit(Repository.Info.Message, Me.GitSignature, Me.GitSignature)
        Me.Pull(credentials)

    End Sub

    Public Function GetFileHunks([file] As FileInfo) As IEnumerable(Of GitHunk)
        If [file] Is Nothing Then Return {}
        Dim filename As String = [file].RelativePathFrom(Me.Directory)

        ' The status indexer takes the root-relative path; new files become hunks from their full
        ' text, deleted ones from the blob at the head tip.
        Dim state As FileStatus = Repository.RetrieveStatus()(filename).State
        If state = FileStatus.NewInWorkdir Then
            Return GitHunk.GenerateHunks([file].ReadAllText, state)
        ElseIf state = FileStatus.DeletedFromWorkdir Then
            Return GitHunk.GenerateHunks(CType(Repository.Head.Tip(filename).Target, Blob).GetContentText, state)
        Else
            Dim patch As Patch = Repository.Diff.Compare(Of Patch)(New String() {[file].FullName})
            ' Diffing by a single path compares the working tree with the index; anything other
            ' than exactly one patch entry yields no hunks.
            Return If(patch.Count = 1, GitHunk.GenerateHunks(patch.Single), {})
        End If
    End Function


    Private disposedValue As Boolean

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                Me.Repository.Dispose()
            End If
            Me._Repository = Nothing
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
    End Sub

    Public Iterator Function CommitsSinceLastMerge() As IEnumerable(Of Commit)
        Dim commit = CommonAncestorCommitWithOrigin()
        ' Commits reachable from the tracked-branch tip but not from the merge base, i.e. what the
        ' remote added since the histories diverged.
        Dim commitFilter = New CommitFilter With {.ExcludeReachableFrom = commit, .IncludeReachableFrom = Me.TrackedBranch.Commits.FirstOrDefault}
        For Each item In Repository.Commits.QueryBy(commitFilter)
            Yield item
        Next
    End Function


    Public Iterator Function ModifiedFilesInOrigin() As IEnumerable(Of FileInfo)
        Dim conCommit = CommonAncestorCommitWithOrigin()
        Dim paths As New List(Of String)
        For Each c As Commit In CommitsSinceLastMerge()
            For Each changes As PatchEntryChanges In Repository.Diff.Compare(Of Patch)(conCommit.Tree, c.Tree)
                ' Each commit is diffed against the merge base rather than its parent, and the
                ' list makes each path come out only once, even when several commits touch it.
                If Not paths.Contains(changes.Path) Then
                    Yield changes.Path.ToFileInfo(Directory)
                    paths.Add(changes.Path)
                End If
            Next
        Next
    End Function

    Public Iterator Function CommitsNotPushed() As IEnumerable(Of Commit)
        Dim commit = CommonAncestorCommitWithOrigin()
        ' Mirror of CommitsSinceLastMerge for the local side: commits on the head that the remote
        ' history does not yet contain.
        Dim commitFilter = New CommitFilter With {.ExcludeReachableFrom = commit, .IncludeReachableFrom = Me.Repository.Head.Commits.FirstOrDefault}
        For Each item In Repository.Commits.QueryBy(commitFilter)
            Yield item
        Next
    End Function

    Public Iterator Function CommitedAndNotPushedFiles() As IEnumerable(Of FileInfo)
        Dim conCommit = CommonAncestorCommitWithOrigin()
        Dim paths As New List(Of String)
        For Each c As Commit In CommitsNotPushed()
            For Each changes As PatchEntryChanges In Repository.Diff.Compare(Of Patch)(conCommit.Tree, c.Tree)
                If Not paths.Contains(changes.Path) Then
                    Yield changes.Path.ToFileInfo(Directory)
                    paths.Add(changes.Path)
                End If
            Next
        Next
    End Function

End Class
