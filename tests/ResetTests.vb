Imports System.IO
Imports Xunit

Public Class ResetTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        StopStarted()
    End Sub

    ''' <summary>
    ''' Builds a folder with three data subfolders that each hold one file, and adds poseidon.exe
    ''' when withEditor is True, so tests can see which folders reset.exe removes.
    ''' </summary>
    Private Shared Function EditorFolder(withEditor As Boolean) As String
        Dim folder = NewFolder()
        If withEditor Then PutEditor(folder)
        For Each subfolder In {"data/Settings/user", "data/Installed Packages/package", "data/Other"}
            Directory.CreateDirectory(Path.Combine(folder, subfolder))
            File.WriteAllText(Path.Combine(folder, subfolder, "file.txt"), "kept")
        Next
        Return folder
    End Function

    <Fact>
    Public Sub OkDeletesSettingsAndInstalledPackages()
        Dim folder = EditorFolder(True)
        Dim program = Start("reset.exe", folder)
        Press("Reset Poseidon", "Return")

        ' A successful reset prints output ending in [OK]; Settings and Installed Packages are
        ' removed entirely, while data/Other and its file stay.
        Assert.EndsWith("[OK]", Ended(program))
        Assert.False(Directory.Exists(Path.Combine(folder, "data/Settings")))
        Assert.False(Directory.Exists(Path.Combine(folder, "data/Installed Packages")))
        Assert.True(File.Exists(Path.Combine(folder, "data/Other/file.txt")))
    End Sub

    <Theory>
    <InlineData(True, "Reset Poseidon", "Cancel")>
    <InlineData(False, "Critical error", "OK")>
    Public Sub CancelOrNoEditorDeletesNothing(withEditor As Boolean, box As String, button As String)
        ' Covers both ways of deleting nothing: cancelling the confirmation box, or dismissing the
        ' critical error shown when poseidon.exe is absent.
        Dim folder = EditorFolder(withEditor)
        Dim program = Start("reset.exe", folder)
        WaitWindow(box)
        Click(button)

        Assert.DoesNotContain("[OK]", Ended(program))
        Assert.True(File.Exists(Path.Combine(folder, "data/Settings/user/file.txt")))
        Assert.True(File.Exists(Path.Combine(folder, "data/Installed Packages/package/file.txt")))
    End Sub
End Class
